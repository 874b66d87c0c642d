' Converts payroll cheques and their details, payroll remittances, memorized transactions, system
' and inventory settings, budgets, cash flow, past-year fair market values, bank reconciliation
' data, commodities and RL1 settings from the source store into the GX tables. Each Convert method
' reads all or filtered source rows through an iprv provider, maps each row to a GX object, checks
' IsValidForInsert and inserts it. The first row that fails validation puts its source key in
' mstrErrID and makes the method return False. Several steps share maps from old keys to new IDs
' (mdctPayChequesMap, mdctMemorizedTransactionMap, mdctBankRecMap), so pay cheques, memorized
' transactions and bank rec histories must each be converted before their details. Steps tied to
' accounts convert only rows whose account is in mdctAccountMap.
Namespace AEDB
Partial Public Class AEImport

#Region "Module Level Variables"

#End Region

    ''' <summary>
    ''' Inserts one GX pay cheque per source payroll record and records old record number to new
    ''' PayChequeID in mdctPayChequesMap, which ConvertPayrollRecordDetails and the reversal pass
    ''' both need. Before mapping, it fills mdctHSFHistory so that MapPayCheques can find the HSF
    ''' history period a record was remitted under. It returns False on the first cheque that fails
    ''' validation, and cheques already inserted stay in place.
    ''' </summary>
    Private Function ConvertPayrollRecords() As Boolean
        ' The key is the new PayChequeID of a reversing cheque and the value is the source record
        ' number it reverses. These can only be resolved after every cheque exists, because the
        ' reversed cheque may come later in the list.
        Dim dctHSFRevReverseMap As New Dictionary(Of String, Integer)

        Dim arlRecords As ArrayList
        Dim clsPay As iclsRecords
        Dim blnReversingEntry As Boolean
        Dim clsGXPayCheque As clsGXPayCheques
        Dim objclsHSFHistory As iclsHSFHistory
        Dim arlRemit As ArrayList
        Dim objRecDetails As iclsRecordDetails
        Dim hshHSFHistory As Hashtable
        ' Retrieve ALL the PR Transactions
        arlRecords = iprvRecords.GetArrayListAll()    ' load info from MTD
        hshHSFHistory = iprvHSFHistory.GetHashTableAll()
        ' For each HSF history period, the remitted record details for that year and month are
        ' looked up and each record number is tied to the period. When a record appears under
        ' several periods, the first one found keeps it, and the ContainsKey check also keeps Add
        ' from throwing on a duplicate key.
        For Each objDE As DictionaryEntry In hshHSFHistory
            objclsHSFHistory = DirectCast(objDE.Value, iclsHSFHistory)
            arlRemit = GetRemitArrayList(objclsHSFHistory.Year, objclsHSFHistory.Month, True)
            For Each objRecDetails In arlRemit
                If Not mdctHSFHistory.ContainsKey(objRecDetails.RecordNo) Then
                    mdctHSFHistory.Add(objRecDetails.RecordNo, objclsHSFHistory)
                End If
            Next
        Next

        ' Map the PR Transactions
        For Each clsPay In arlRecords
            ' Map Pay Cheque
            blnReversingEntry = False
            ' The flag is cleared before each mapping call so that a reversal seen on one record
            ' cannot carry over to the next; MapPayCheques reports through it whether this record
            ' reverses another.
            clsGXPayCheque = MapPayCheques(clsPay, blnReversingEntry)

            ' Validate
            If clsGXPayCheque.IsValidForInsert = False Then
                ' The failing source record number becomes the error ID reported to the caller.
                mstrErrID = clsPay.RecordNo.ToString()
                Return False
            End If

            ' Insert
            prvGXPayCheques.Insert(clsGXPayCheque)
            mdctPayChequesMap.Add(clsPay.RecordNo, clsGXPayCheque.PayChequeID)
            If blnReversingEntry Then
                ' Only reversing cheques are queued; RevRecNo is still an old source number at
                ' this point.
                dctHSFRevReverseMap.Add(clsGXPayCheque.PayChequeID, clsPay.RevRecNo)
            End If
        Next

        ' Update the pay cheques being/reversed_by entry for the HSF reversing pay cheques
        If dctHSFRevReverseMap.Count > 0 Then
            ' Runs after the loop so that every source record number already has a new PayChequeID
            ' in mdctPayChequesMap; the returned value is not used.
            UpdateReversedPayCheques(dctHSFRevReverseMap)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Sets PayChequeIDBeingReversed on each queued reversing cheque to the new ID of the cheque it
    ''' reverses. Example: if source record 40 reverses record 12 and record 12 became new cheque X,
    ''' the cheque made from record 40 is reloaded by its key and updated to point at X. Every value
    ''' in dctReverseMap must be a key of mdctPayChequesMap, or the indexer throws. A cheque that
    ''' fails IsValidForInsertUpdateGen is skipped without an error, and the method always returns
    ''' True.
    ''' </summary>
    Private Function UpdateReversedPayCheques(ByVal dctReverseMap As Dictionary(Of String, Integer)) As Boolean

        Dim strNewReversing As String
        Dim clsGXPayCheques As clsGXPayCheques

        For Each kvp As KeyValuePair(Of String, Integer) In dctReverseMap
            strNewReversing = mdctPayChequesMap(kvp.Value)
            clsGXPayCheques = prvGXPayCheques.GetByKey(kvp.Key)
            clsGXPayCheques.PayChequeIDBeingReversed = strNewReversing
            If clsGXPayCheques.IsValidForInsertUpdateGen Then
                prvGXPayCheques.Update(clsGXPayCheques)
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Converts the Pay details Info
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ConvertPayrollRecordDetails() As Boolean
        Dim arlRecordDetails As ArrayList
        Dim clsGXPayChequeDetails As clsGXPayChequeDetails
        Dim clsRecDetails As iclsRecordDetails
        ' Details are converted only when their record number became a pay cheque in
        ' ConvertPayrollRecords; all others are skipped without an error.
        arlRecordDetails = iprvRecordDetails.GetArrayListAll()
        ' Map the PR Transactions
        For Each clsRecDetails In arlRecordDetails
            If mdctPayChequesMap.ContainsKey(clsRecDetails.RecordNo) Then
                clsGXPayChequeDetails = MapPayChequeDetails(clsRecDetails)
                ' Validate
                If clsGXPayChequeDetails.IsValidForInsert = False Then
                    ' The detail's own number, not its record number, becomes the error ID.
                    mstrErrID = clsRecDetails.DetailNo.ToString()
                    Return False
                End If
                ' Insert
                prvGXPayChequeDetails.Insert(clsGXPayChequeDetails)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Converts the Payroll Remittances 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ConvertPayrollRemittances() As Boolean
        Dim arlRemitDateCRA As ArrayList
        Dim arlRemitDateQuebec As ArrayList
        Dim hshWCBRemitDate As Hashtable
        Dim arlRemitDateCustom As ArrayList
        Dim arlWCB As ArrayList
        Dim objClsPayDetailInfoRem As New iprvRecordDetails
        Dim arlCustomRem As ArrayList
        Dim lstYears As List(Of Integer)
        Dim strWCBCreditTag As String = String.Empty
        Dim strCustomRemitID As String = String.Empty
        Try
            ' Works year by year over every year that has payroll remittances, with each range
            ' running from the first to the last day of that calendar year. For each year it
            ' processes CRA and Quebec remit dates, then each unique deduction tag as a custom
            ' remittance, then each WCB credit tag. Any exception in any step is caught and turns
            ' into a False return without setting mstrErrID.
            lstYears = objClsPayDetailInfoRem.GetPayrollRemittanceYears()
            Dim arlUniqueDeducations As ArrayList = iprvDeductions.GetUniqueTagsAsListItems

            For Each intYear As Integer In lstYears
                'for each year with record details do the following..
                arlRemitDateCRA = objClsPayDetailInfoRem.GetRemitDates(mgrGXStatic.genmPayrollRemittanceType.CRA, DateSerial(intYear, 1, 1), DateSerial(intYear, 12, 31), strCustomRemitID, True)
                arlRemitDateQuebec = objClsPayDetailInfoRem.GetRemitDates(mgrGXStatic.genmPayrollRemittanceType.Quebec, DateSerial(intYear, 1, 1), DateSerial(intYear, 12, 31), strCustomRemitID, True)
                hshWCBRemitDate = objClsPayDetailInfoRem.GetWCBDates(DateSerial(intYear, 1, 1), DateSerial(intYear, 12, 31), True)

                ' CRA and Quebec also receive strCustomRemitID, which is empty here in every year
                ' because the reset after the custom loop runs before the next year starts.
                ProcessPayrollRemittanceTransactions(mgrGXStatic.genmPayrollRemittanceType.CRA, intYear, arlRemitDateCRA, strCustomRemitID)
                ProcessPayrollRemittanceTransactions(mgrGXStatic.genmPayrollRemittanceType.Quebec, intYear, arlRemitDateQuebec, strCustomRemitID)
                For Each strCustomRemitID In arlUniqueDeducations
                    arlCustomRem = objClsPayDetailInfoRem.GetRemitDates(mgrGXStatic.genmPayrollRemittanceType.Custom, DateSerial(intYear, 1, 1), DateSerial(intYear, 12, 31), strCustomRemitID, True)
                    ProcessPayrollRemittanceTransactions(mgrGXStatic.genmPayrollRemittanceType.Custom, intYear, arlCustomRem, strCustomRemitID)
                Next

                ' The custom loop uses strCustomRemitID as its control variable and leaves the
                ' last tag in it, so it is cleared here before the WCB calls and the next year's
                ' CRA and Quebec calls.
                strCustomRemitID = String.Empty
                ' hshWCBRemitDate maps each WCB credit tag to its list of remit dates, and each
                ' tag is processed on its own with the tag passed as the extra argument.
                For Each objDE As DictionaryEntry In hshWCBRemitDate
                    strWCBCreditTag = objDE.Key.ToString()
                    arlWCB = objDE.Value
                    ProcessPayrollRemittanceTransactions(mgrGXStatic.genmPayrollRemittanceType.WCB, intYear, arlWCB, strCustomRemitID, strWCBCreditTag)
                Next
            Next
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns the remittance record details for one year and month, with
    ''' mintPayrollInfoRemitLength as the remit period length; ConvertPayrollRecords calls it with
    ''' blnRemitted True.
    ''' </summary>
    Private Function GetRemitArrayList(ByVal intYear As Integer, ByVal intMonth As Integer, Optional ByVal blnRemitted As Boolean = False) As ArrayList
        Dim objRecDetails As New iprvRecordDetails
        Return objRecDetails.GetRemitArrayListHSFImport(intYear, intMonth, mintPayrollInfoRemitLength, blnRemitted)
    End Function

    ''' <summary>
    ''' Get Remit Month for the Cheque Date
    ''' </summary>
    ''' <param name="dtmChequeDate"></param>
    ''' <param name="intPeriodLenth"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetRemitMonthForChequeDate(ByVal dtmChequeDate As Date, ByVal intPeriodLenth As Integer) As Integer
        Dim intRemitMonth As Integer
        Dim intEndMonth As Integer
        ' Finds the last month of the remit period that holds the cheque date by walking period
        ' end months in steps of the period length. Example with length 3 and a cheque in month 5:
        ' end month 3 covers months 1 to 3 (no match), and end month 6 covers 4 to 6 (match), so 6
        ' is returned. Length 0 returns 0 here, because a Step of 0 would never advance the loop.
        ' With a length that does not divide 12, such as 5, months 11 and 12 match no period and
        ' return 0.
        If intPeriodLenth = 0 Then
            Return 0
        End If
        For intEndMonth = intPeriodLenth To 12 Step intPeriodLenth
            If dtmChequeDate.Month >= (intEndMonth) - (intPeriodLenth - 1) And dtmChequeDate.Month <= intEndMonth Then
                intRemitMonth = intEndMonth
                Exit For
            End If
        Next
        Return intRemitMonth
    End Function

    ''' <summary>
    ''' Converts the Optional/Mandatory Inventory Adjustments.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ConvertOptionalMandatoryInventoryAdjustments() As Boolean
        ' Reads the single optional/mandatory inventory record and writes two GX rows from it, one
        ' for intOptMand 0 and one for 1; MapOptionalMandatoryInventoryAdjustments decides what
        ' each index holds. The error ID is the fixed "1" because the source record is read
        ' without a key.
        Dim clsOptMandInventory As iclsOptMandInventory = iprvOptMandInventory.GetByKey()
        Dim intOptMand As Integer
        Dim objgxInvAdjustments As clsGXOptionalMandatoryInventoryAdjustments

        For intOptMand = 0 To 1
            ' Map & Validate Account
            objgxInvAdjustments = MapOptionalMandatoryInventoryAdjustments(clsOptMandInventory, intOptMand)
            If objgxInvAdjustments.IsValidForInsert() = False Then
                mstrErrID = "1"
                Return False
            End If
            ' Insert
            prvGXOptionalMandatoryInventoryAdjustments.Insert(objgxInvAdjustments)
        Next

        Return True
    End Function

    ''' <summary>
    ''' Converts memorized transactions that pass PreValidateMemorizedTransaction and makes the name
    ''' plus screen unique regardless of case, renaming a clash with a " (n)" suffix and logging
    ''' info-only message 5170 with the original and new names. mdctMemorizedTransactionMap records
    ''' old MemNo to new ID for ConvertMemorizedTransDetails.
    ''' </summary>
    Private Function ConvertMemorizedTrans() As Boolean
        Dim arlListItems = New List(Of String)
        Dim arlMem As ArrayList = iprvMemorizedTrans.GetArrayListAll()
        Dim clsMem As iclsMemorizedTrans
        Dim clsgxMemTrans As clsGXMemorizedTransactions
        Dim strCompStr As String, strCompCaps As String, intCounts As Integer

        For Each clsMem In arlMem
            ' Prevalidate
            If PreValidateMemorizedTransaction(clsMem.Source, clsMem.Description, clsMem.AcctNo) = True Then
                ' Mapping
                clsgxMemTrans = MapMemorizedTransactions(clsMem)

                strCompStr = clsgxMemTrans.TransactionName & clsgxMemTrans.ScreenEnteredWith
                strCompCaps = strCompStr.ToUpperInvariant()
                intCounts = 0
                ' arlListItems holds the upper-cased name plus screen of every row inserted so
                ' far, suffix included. Example: with "RENTX" already present, a second Rent on
                ' screen X tries "RENTX (1)", finds it free and becomes Rent (1). A third Rent
                ' finds both taken and becomes Rent (2).
                While arlListItems.Contains(strCompCaps) = True
                    intCounts += 1
                    strCompStr = clsgxMemTrans.TransactionName & clsgxMemTrans.ScreenEnteredWith & " (" & intCounts & ")"
                    strCompCaps = strCompStr.ToUpperInvariant()
                End While
                If intCounts > 0 Then
                    clsgxMemTrans.TransactionName &= " (" & intCounts & ")"
                    'AEImport.iclsMemorizedTrans.Name contains the original .TransactionName
                    AddConversionError(utlMsg.GetString(5170, clsMem.Name, clsgxMemTrans.TransactionName), clsMem.MemNo.ToString, menmErrType.intInfoOnly)
                End If
                If clsgxMemTrans.IsValidForInsert = False Then
                    mstrErrID = clsMem.MemNo.ToString
                    Return False
                End If
                ' Insert
                prvGXMemorizedTransactions.Insert(clsgxMemTrans)
                mdctMemorizedTransactionMap.Add(clsMem.MemNo, clsgxMemTrans.MemorizedTransactionID)

                ' Added only after a successful insert, so rows rejected earlier never reserve a
                ' name.
                arlListItems.Add(strCompCaps)
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' A memorized transaction passes only when it has a non-empty source and, if an account is
    ''' given, that account exists, its type code is found within "BR" and its class code is S or D.
    ''' Account number 0 skips the account checks. Any failure logs info-only message 5238 against
    ''' the description, and the row is skipped rather than stopping the conversion.
    ''' </summary>
    Private Function PreValidateMemorizedTransaction(ByVal strSource As String, ByVal strMemTransDescription As String, ByVal intAcctNo As Integer) As Boolean
        Dim blnPass As Boolean = True
        Dim objclsAccounts As iclsAccounts
        'Check for the Source
        If strSource = String.Empty Then
            blnPass = False
        End If

        'check if the account is valid
        If intAcctNo <> 0 Then
            objclsAccounts = iprvAccounts.GetByKey(intAcctNo)
            If objclsAccounts Is Nothing Then
                blnPass = False
            Else
                'The account should be of type Bank or Credit Card
                If InStr("BR", objclsAccounts.TypeCode) = 0 Then
                    blnPass = False
                End If
                'The account is a Debit Card or Statement Account
                If Not (objclsAccounts.ClassCode = "S" Or objclsAccounts.ClassCode = "D") Then
                    blnPass = False
                End If
            End If
        End If

        ' Conversion Error Handling
        If blnPass = False Then
            AddConversionError(utlMsg.GetString(5238, "", "", ""), strMemTransDescription, menmErrType.intInfoOnly)
        End If
        Return blnPass
    End Function

    ''' <summary>
    ''' Converts memorized transaction detail lines accepted by ValidateMemTransDetail. Rejected
    ''' lines are logged and skipped, but a mapped line that fails IsValidForInsert stops the step
    ''' with its DetailNo as the error ID.
    ''' </summary>
    Private Function ConvertMemorizedTransDetails() As Boolean
        ' ACCTNO,MEMNO,DEBITAMT,CREDITAMT
        Dim objclsMemorizedDetails As clsGXMemorizedTransactionDetails
        Dim arlMemoriedDetails As ArrayList = iprvMemorizedDetails.GetArrayListAll()
        Dim clsMemorizedDetails As iclsMemorizedDetails

        For Each clsMemorizedDetails In arlMemoriedDetails
            ' Prevalidate
            If ValidateMemTransDetail(clsMemorizedDetails.AcctNo, clsMemorizedDetails.MemNo, clsMemorizedDetails.Description) = True Then
                ' Map
                objclsMemorizedDetails = MapMemorizedTransactionDetails(clsMemorizedDetails)
                ' Validate
                If objclsMemorizedDetails.IsValidForInsert = False Then
                    mstrErrID = clsMemorizedDetails.DetailNo.ToString
                    Return False
                End If
                ' Insert
                prvGXMemorizedTransactionDetails.Insert(objclsMemorizedDetails)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Passes a detail line only when its account number is positive, the account exists and is
    ''' postable, and its MemNo is in mdctMemorizedTransactionMap. For that last check,
    ''' ConvertMemorizedTrans must run first, and details of memorized transactions it skipped are
    ''' rejected here too. Each failure logs info-only message 5184 with the memorized transaction
    ''' number.
    ''' </summary>
    Private Function ValidateMemTransDetail(ByVal intAcctNo As Integer, ByVal intMemTransNum As Integer, ByVal intMemTransDescription As String) As Boolean
        Dim blnPass As Boolean = True
        Dim objclsAccounts As iclsAccounts

        If intAcctNo > 0 Then
            objclsAccounts = iprvAccounts.GetByKey(intAcctNo)
            If objclsAccounts Is Nothing Then
                blnPass = False
            ElseIf Not iprvAccounts.IsPostable(objclsAccounts) Then
                blnPass = False
            ElseIf Not mdctMemorizedTransactionMap.ContainsKey(intMemTransNum) Then
                blnPass = False
            End If
        Else
            blnPass = False
        End If

        If blnPass = False Then
            AddConversionError(utlMsg.GetString(5184, intMemTransNum.ToString, "", ""), intMemTransDescription, menmErrType.intInfoOnly)
        End If

        Return blnPass
    End Function

    ''' <summary>
    ''' Converts the System Info.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ConvertSystemSettings() As Boolean
        ' Builds the single GX system settings row from the source database info record, which is
        ' read without a key, so "1" serves as the error ID.
        Dim clsDatabaseInfo As iclsDatabaseInfo = iprvDatabaseInfo.GetByKey()
        Dim objclsSystemSettings As clsGXSystemSettings

        ' Map & Validate Account
        objclsSystemSettings = MapSystemSettings(clsDatabaseInfo)
        If objclsSystemSettings.IsValidForInsert() = False Then
            mstrErrID = "1"
            Return False
        End If
        ' Insert
        prvGXSystemSettings.Insert(objclsSystemSettings)
        Return True
    End Function

    ''' <summary>
    ''' Converts budget rows of the current fiscal year whose class code is D or S and whose account
    ''' was converted. Rows are chosen by the calendar year in which the fiscal year ends, so a
    ''' fiscal year that spans two calendar years uses the rows stored under the later one.
    ''' MapBudget receives the fiscal year start and the month span from CalcDiffBetweenMonths.
    ''' </summary>
    Private Function ConvertBudget() As Boolean
        Dim arlBudget As ArrayList
        Dim clsBudget As iclsBudget
        Dim clsgxBudget As clsGXBudget
        Dim strFilter As String

        Dim dteStartDate As Date
        Dim intDiffOfMonths As Integer

        dteStartDate = New Date
        '--We need to do this since we are checking for the unnecessary shift
        ' Get difference of months between current and previous Fiscal Year
        dteStartDate = mobjCurrentFiscalYear.FiscalYearBegin
        ' For a fiscal year running from month 1 to month 12 of one year this gives 11, not 12;
        ' see CalcDiffBetweenMonths.
        intDiffOfMonths = CalcDiffBetweenMonths(mobjCurrentFiscalYear.FiscalYearBegin, mobjCurrentFiscalYear.FiscalYearEnd)

        strFilter = "Year = " & utlData.DbString(mobjCurrentFiscalYear.FiscalYearEnd.Year)
        strFilter &= " AND CLASSCODE IN (" & utlData.DbString("D") & "," & utlData.DbString("S") & ")"
        arlBudget = iprvBudget.GetArrayList(strFilter)

        For Each clsBudget In arlBudget
            If mdctAccountMap.ContainsKey(clsBudget.AcctNo) Then

                ' Map
                clsgxBudget = MapBudget(clsBudget, mobjCurrentFiscalYear.FiscalYearID, dteStartDate, intDiffOfMonths)
                ' Validate
                If clsgxBudget.IsValidForInsert = False Then
                    ' The year, section code and account number are joined with commas as the
                    ' error ID.
                    mstrErrID = clsBudget.Year.ToString() + "," + clsBudget.SectionCode + "," + clsBudget.AcctNo.ToString
                    Return False
                End If
                ' Insert
                prvGXBudget.Insert(clsgxBudget)
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Converts the CashFlow Info
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ConvertCashFlow() As Boolean

        ' Works in two passes. The first takes ordinary cash flow rows of mode P and class D or S
        ' in the fiscal end year that have a converted account. The second takes beginning cash
        ' rows picked by section B, class T and the fixed account number in its filter, and maps
        ' them with MapCashFlowBeginningCash without an account map check.
        Dim arlCashFlow As ArrayList
        Dim clsCashFlow As iclsCashFlow
        Dim clsGXCashFlow As clsGXCashFlow
        Dim clsGXCashFlowBeginningCash As clsGXCashFlowBeginningCash

        Dim strFilter As String

        Dim dteStartDate As Date
        Dim intDiffOfMonths As Integer

        dteStartDate = New Date
        '--We need to do this since we are checking for the unnecessary shift
        ' Get difference of months between current and previous Fiscal Year
        dteStartDate = mobjCurrentFiscalYear.FiscalYearBegin
        intDiffOfMonths = CalcDiffBetweenMonths(mobjCurrentFiscalYear.FiscalYearBegin, mobjCurrentFiscalYear.FiscalYearEnd)

        'filter on 'P' to remove cash flow year end going into the incorrect fiscal years
        strFilter = "Year = " & utlData.DbString(mobjCurrentFiscalYear.FiscalYearEnd.Year)
        strFilter &= " AND MODE = " & utlData.DbString("P")
        strFilter &= " AND CLASSCODE IN (" & utlData.DbString("D") & "," & utlData.DbString("S") & ")"
        arlCashFlow = iprvCashFlow.GetArrayList(strFilter)

        For Each clsCashFlow In arlCashFlow
            If clsCashFlow.Mode <> String.Empty Then
                If mdctAccountMap.ContainsKey(clsCashFlow.AcctNo) Then

                    ' Map
                    clsGXCashFlow = MapCashFlow(clsCashFlow, mobjCurrentFiscalYear.FiscalYearID, dteStartDate, intDiffOfMonths)
                    ' Validate
                    If clsGXCashFlow.IsValidForInsert = False Then
                        ' The error ID joins mode, year, section and account number with commas;
                        ' the beginning cash pass uses the same format.
                        mstrErrID = clsCashFlow.Mode + "," + clsCashFlow.Year.ToString() + "," + clsCashFlow.Section + "," + clsCashFlow.AcctNo.ToString
                        Return False
                    End If
                    ' Insert
                    prvGXCashFlow.Insert(clsGXCashFlow)
                End If
            End If
        Next


        'CASHFLOW START' 
        strFilter = "[Year] = " & utlData.DbString(mobjCurrentFiscalYear.FiscalYearEnd.Year)
        strFilter &= " AND [MODE] = " & utlData.DbString("P")
        strFilter &= " AND [SECTION] = " & utlData.DbString("B")
        strFilter &= " AND [CLASSCODE] = " & utlData.DbString("T")
        strFilter &= " AND [ACCTNO] = " & utlData.DbString(999999)


        arlCashFlow = iprvCashFlow.GetArrayList(strFilter)
        For Each clsCashFlow In arlCashFlow
            'Mapping
            clsGXCashFlowBeginningCash = MapCashFlowBeginningCash(clsCashFlow, mobjCurrentFiscalYear.FiscalYearID)


            'Validate for Insert
            If clsGXCashFlowBeginningCash.IsValidForInsert = False Then
                mstrErrID = clsCashFlow.Mode + "," + clsCashFlow.Year.ToString() + "," + clsCashFlow.Section + "," + clsCashFlow.AcctNo.ToString
                Return False
            End If

            'Insert
            prvGXCashFlowBeginningCash.Insert(clsGXCashFlowBeginningCash)

        Next

        Return True
    End Function
    ''' <summary>
    ''' Calculate Difference between Number of months Between 2 Dates
    ''' </summary>
    ''' <param name="dteStartDate">Start Date</param>
    ''' <param name="dteEndDate">End Date</param>
    ''' <returns>Number of months between the 2  Dates</returns>
    ''' <remarks></remarks>
    Private Function CalcDiffBetweenMonths(ByVal dteStartDate As Date, ByVal dteEndDate As Date) As Integer
        ' Returns the end month minus the start month, plus twelve times the whole years between
        ' them. When the start month is later than the end month, the count wraps through December
        ' and one year is taken off the year gap. Example: start in month 4 of year Y and end in
        ' month 3 of year Y+1 gives 3 + 12 - 4 = 11, a year gap of (Y+1) - (Y+1) = 0, and a result
        ' of 11. Months 1 to 12 of one year also give 11, so the result is one less than the
        ' number of months covered.
        Dim intStartMonth As Integer = 0
        Dim intEndMonth As Integer = 0
        Dim intYearDiff As Integer = 0
        Dim intDiffOfMonth As Integer = 0
        'First Check if the month of Start date is behind the month of End date
        If (dteStartDate.Month + intStartMonth) > dteEndDate.Month Then
            'Then we need to add 12 to the months and also add 1 to the start Year
            intDiffOfMonth = (dteEndDate.Month + 12 - dteStartDate.Month)
            intStartMonth = 1
        Else
            intDiffOfMonth = dteEndDate.Month - dteStartDate.Month
        End If
        'Check for the Year difference
        intYearDiff = dteEndDate.Year - (dteStartDate.Year + intStartMonth)
        'Add the number of the Months to Difference Month Counter
        intDiffOfMonth = intDiffOfMonth + (intYearDiff * 12)

        Return intDiffOfMonth
    End Function
    ''' <summary>
    ''' Converts the Past Years Fair Market Values
    ''' </summary>
    ''' <returns>Success or Failure</returns>
    ''' <remarks></remarks>
    Private Function ConvertPastYearsFMV() As Boolean
        Dim blnPostable As Boolean
        Dim objclsPastYearsFMV As iclsPastYearsBalance
        Dim objGXAccountFMV As clsGXAccountFairMarketValues
        Dim arlPastYearsBalances As ArrayList
        ' Loads balances for two calendar years, oldest first: the year in which the past fiscal
        ' year began and the year in which the current one ends. When fiscal years match calendar
        ' years, these are last year and this year.
        arlPastYearsBalances = iprvPastYearsBalance.GetArrayList("Year IN (" & utlData.DbString(mobjPastFiscalYear.FiscalYearBegin.Year) & "," & utlData.DbString(mobjCurrentFiscalYear.FiscalYearEnd.Year) & ")", "Year ASC")
        For Each objclsPastYearsFMV In arlPastYearsBalances
            If mdctAccountMap.ContainsKey(objclsPastYearsFMV.AcctNo) Then
                'Prevalidate Account Check for Typecode and Classcode
                blnPostable = IsValidForPastYearsFMV(objclsPastYearsFMV)
                If blnPostable Then
                    ' Only positive fair market values are written; zero and negative values are
                    ' skipped without an error.
                    If objclsPastYearsFMV.FairMarketValue > 0 Then
                        'Mapping
                        objGXAccountFMV = MapPastYearsFairMarketValues(objclsPastYearsFMV)
                        'Validate for Insertion
                        If objGXAccountFMV.IsValidForInsert = False Then
                            'Error Condition
                            mstrErrID = objclsPastYearsFMV.AcctNo.ToString & "," & objclsPastYearsFMV.Year.ToString
                            Return False
                        End If
                        'Insert
                        prvGXAccountFairMarketValues.Insert(objGXAccountFMV)
                    End If
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Prevalidate for Past Years FMV
    ''' </summary>
    ''' <param name="obj">Past Years Balance Object</param>
    ''' <returns>True or False </returns>
    ''' <remarks></remarks>
    Private Function IsValidForPastYearsFMV(ByVal obj As iclsPastYearsBalance) As Boolean
        Dim intAcctNo As Integer
        ' Accepts an account only when its type code is within "AB", its class code is within
        ' "DS", and it is not the old GST paid, accounts receivable or PST paid mandatory account.
        ' The account must exist in iprvAccounts, because its fields are read straight away.
        Dim objclsAccounts As AEImport.iclsAccounts = iprvAccounts.GetByKey(obj.AcctNo)
        intAcctNo = objclsAccounts.AcctNo
        'This Method is used to validate a Year End Transaction and a Insert record of a Account
        'Check if Account is Balance Sheet 
        If InStr("AB", objclsAccounts.TypeCode) = 0 Then

            Return False
        End If
        'Check if Account is not a Detached Account
        If InStr("DS", objclsAccounts.ClassCode) = 0 Then

            Return False
        End If
        'if Acct Number is GST Paid, AR and Taxes 
        'these accounts are no longer conidered as Mandatory
        If intAcctNo = mobjMandatoryOld.GstPaidAcct Or intAcctNo = mobjMandatoryOld.AccountsReceivableAcct Or intAcctNo = mobjMandatoryOld.PSTPaidAcct Then

            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Converts the Bank Rec Info
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ConvertBankRecInfo() As Boolean
        Dim arlBankRecInfo As ArrayList
        Dim clsBankRecInfo As iclsBankRecInfo
        Dim clsGXBankRecInfo As clsGXBankRecSettings

        ' Each bank rec settings row is converted when PrevalidateBankRecInfo accepts its bank
        ' account, and the bank account number is the error ID on failure.
        arlBankRecInfo = iprvBankRecInfo.GetArrayListAll()
        ' Map the PR Transactions
        For Each clsBankRecInfo In arlBankRecInfo
            If PrevalidateBankRecInfo(clsBankRecInfo.BankAcctNo) = True Then
                ' Map Bank Rec Info
                clsGXBankRecInfo = MapBankRecSettings(clsBankRecInfo)
                ' Validate
                If clsGXBankRecInfo.IsValidForInsert = False Then
                    mstrErrID = clsBankRecInfo.BankAcctNo.ToString
                    Return False
                End If
                ' Insert
                prvGXBankRecSettings.Insert(clsGXBankRecInfo)
            End If
        Next
        Return True
    End Function

    Private Function PrevalidateBankRecInfo(ByVal intBankAcct As Integer) As Boolean
        Dim clgAcct As iclsAccounts

        If Not mdctAccountMap.ContainsKey(intBankAcct) Then
            ' An account missing from the map logs an info-only error with ID "0". A class code
            ' other than D or S rejects without logging.
            AddConversionError(utlMsg.GetString(5185, "", "", ""), "0", menmErrType.intInfoOnly)
            Return False
        End If

        clgAcct = iprvAccounts.GetByKey(intBankAcct)
        ' Reached only for accounts in mdctAccountMap, so GetByKey runs only for converted
        ' accounts; only class code D or S passes.
        If Not (clgAcct.ClassCode = "D" Or clgAcct.ClassCode = "S") Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Converts bank rec histories whose bank account was converted. A history with no bank date
    ''' (the Date default that Nothing compares to) is kept only if it has detail rows, while a
    ''' history with a date is always kept. Each inserted history records old BankRecHistoryNo to
    ''' new BankRecID in mdctBankRecMap for ConvertBankRecHistoryDetails.
    ''' </summary>
    Private Function ConvertBankRecHistory() As Boolean
        Dim bln As Boolean = True
        ' Map all Bank Rec Histories
        Dim arlBankRecHist As ArrayList = iprvBankRecHistory.GetArrayListAll()
        Dim objClsBankRecHist As iclsBankRecHistory
        Dim clsgxBankRecs As clsGXBankRecs
        Dim arlDetails As ArrayList
        Dim dteBankRecDate As Date
        For Each objClsBankRecHist In arlBankRecHist
            ' Prevalidate
            If mdctAccountMap.ContainsKey(objClsBankRecHist.BankAcctNo) Then

                ' Reset for each history so that a False left by a previous history without
                ' details does not carry over.
                bln = True
                If objClsBankRecHist.BankDate = Nothing Then
                    arlDetails = iprvBankRecHistoryDetail.GetArrayList("BankRecHistoryNo = " & utlData.DbString(objClsBankRecHist.BankRecHistoryNo))
                    If arlDetails.Count > 0 Then
                        bln = True
                    Else
                        bln = False
                    End If

                End If

                If bln = True Then
                    ' Map
                    clsgxBankRecs = MapBankRecHistory(objClsBankRecHist)
                    ' Validate
                    If clsgxBankRecs.IsValidForInsert = False Then
                        mstrErrID = objClsBankRecHist.BankRecHistoryNo.ToString
                        Return False
                    End If
                    dteBankRecDate = objClsBankRecHist.BankDate

                    ' Insert
                    prvGXBankRecs.Insert(clsgxBankRecs)
                    mdctBankRecMap.Add(objClsBankRecHist.BankRecHistoryNo, clsgxBankRecs.BankRecID)
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Converts details only for histories that ConvertBankRecHistory inserted, so details of
    ''' skipped histories are dropped without an error. The error ID joins the history number and
    ''' the transaction detail number.
    ''' </summary>
    Private Function ConvertBankRecHistoryDetails() As Boolean
        Dim arlBankRecHistoryDetails As ArrayList = iprvBankRecHistoryDetail.GetArrayListAll
        Dim clsBankRecHistoryDetails As iclsBankRecHistoryDetail
        Dim clsGXBankRecDetails As clsGXBankRecDetails

        For Each clsBankRecHistoryDetails In arlBankRecHistoryDetails
            If mdctBankRecMap.ContainsKey(clsBankRecHistoryDetails.BankRecHistoryNo) = True Then
                ' Map
                clsGXBankRecDetails = MapBankRecHistoryDetails(clsBankRecHistoryDetails)
                'Validate
                If clsGXBankRecDetails.IsValidForInsert = False Then
                    mstrErrID = clsBankRecHistoryDetails.BankRecHistoryNo.ToString & "," & clsBankRecHistoryDetails.TransactionDetailNo.ToString
                    Return False
                End If
                'Insert
                prvGXBankRecDetails.Insert(clsGXBankRecDetails)
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Converts commodities and makes descriptions unique by appending " (n)"; unlike memorized
    ''' transactions, a rename logs no message. dctCaseInsensitiveCommodities maps each inserted new
    ''' CommodityID to its final description, and mdctCommodityMap records old CommodityId to new
    ''' CommodityID.
    ''' </summary>
    Private Function ConvertCommodities() As Boolean
        Dim objNewCommodityID As String
        Dim arCommodities As ArrayList = iprvCommodities.GetArrayListAll
        Dim clsCommodities As iclsCommodities
        Dim clsgxCommodities As clsGXCommodities
        Dim dctCaseInsensitiveCommodities As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim intCount As Integer
        Dim strDescFinale As String

        For Each clsCommodities In arCommodities
            ' map
            clsgxCommodities = MapCommodities(clsCommodities)
            objNewCommodityID = clsgxCommodities.Description
            intCount = 0

            ' Candidate names are checked against the stored descriptions using the dictionary's
            ' default string equality. Example: with "Oats" and "Oats (1)" already stored, a third
            ' Oats becomes "Oats (2)".
            While dctCaseInsensitiveCommodities.ContainsValue(objNewCommodityID)
                intCount += 1
                objNewCommodityID = clsgxCommodities.Description & " (" & intCount & ")"
            End While

            If intCount > 0 Then
                strDescFinale = clsgxCommodities.Description & " (" & intCount & ")"
                clsgxCommodities.Description = strDescFinale
            End If

            ' Validate
            If clsgxCommodities.IsValidForInsert = False Then
                mstrErrID = clsCommodities.CommodityId.ToString
                Return False
            End If

            ' insert
            prvGXCommodities.Insert(clsgxCommodities)
            ' Both maps are filled only after a successful insert, so a description is reserved
            ' only by commodities that were written.
            mdctCommodityMap.Add(clsCommodities.CommodityId, clsgxCommodities.CommodityID)
            dctCaseInsensitiveCommodities.Add(clsgxCommodities.CommodityID, clsgxCommodities.Description)
        Next

        Return True
    End Function

    ''' <summary>
    ''' Converts each RL1 info row by mapping, validating and inserting it, with RL1InfoID as the
    ''' error ID; this step neither reads nor fills any key map.
    ''' </summary>
    Private Function ConvertRL1Info() As Boolean
        Dim clsRL1Info As iclsRL1Info
        Dim clsGXRL1Info As clsGXRL1Settings
        Dim arlRL1 As ArrayList

        arlRL1 = iprvRL1Info.GetArrayListAll()

        For Each clsRL1Info In arlRL1
            ' Map
            clsGXRL1Info = MapRL1Settings(clsRL1Info)

            ' Validate
            If clsGXRL1Info.IsValidForInsert = False Then
                mstrErrID = clsRL1Info.RL1InfoID.ToString()
                Return False
            End If

            ' Insert
            prvGXRL1Settings.Insert(clsGXRL1Info)

        Next

        Return True
    End Function
End Class
End Namespace
