#Region "Imports"
Imports System.Collections.Generic
#End Region

Namespace AEDB
Partial Public Class AEImport

#Region "Private Class Variables"

#End Region

#Region "Conversion"

#Region "EMPLOYEES"

#Region "Employees & EmployeePayTypes"

    Private Function ConvertEmployeesAndPayTypes() As Boolean
        Dim objMainList As ArrayList = iprvEmployeePayTypes.GetArrayListAll
        For Each objOld As iclsEmployeePayTypes In objMainList
            Dim objNew As clsGXEmployeePayTypes = MapEmployeePayTypes(objOld)
            If Not objNew.IsValidForInsert Then
                ' The error ID has the form "EmployeeNo,PayTypeNo".
                mstrErrID = objOld.EmployeeNo.ToString + "," + objOld.PayTypeNo.ToString
                Return False
            End If

            prvGXEmployeePayTypes.Insert(objNew)
        Next
        Return True
    End Function

#End Region

#Region "Employees"

    Private Function ConvertEmployees() As Boolean
        Dim lstErrorDescriptions As New List(Of String)
        Dim lstBenef As New List(Of clsGXEmployeeBenefits)
        Dim lstDeducts As New List(Of clsGXEmployeeDeductions)

        Dim objMainList As ArrayList = iprvEmployees.GetArrayListAll

        'Create a dummy EmployeePayType to be send to method IsValidForInsert of the
        'main object clsGXEmployees. We are doing this so that we can skip that part of 
        'validation. When we delete an employee, we are obviously also deleting the pay
        'type rows under the employee. Hence it stands to reason that we won't find any
        'pay types for an employee when we get the employee from AE. So logically we
        'can never insert an employee because we need at least one EmpPayType to insert
        'an employee. The IsValidForInsert method will check that there is at least one
        'EmpPayType for the employee as a pre-insert validation. So to get around this
        'logical error/omission in the validation logic, we make a dummy EmpPayType
        'and send it into IsValidForInsert and blank out the EmpPayType ID before inserting.
        Dim objDummy As New clsGXEmployeePayTypes
        ' A fresh GUID gives the dummy a non-empty PayTypeID. The dummy list is only passed to
        ' validation and is never inserted.
        objDummy.PayTypeID = System.Guid.NewGuid.ToString
        Dim lstDummy As New List(Of clsGXEmployeePayTypes)
        lstDummy.Add(objDummy)

        For Each objOld As iclsEmployees In objMainList
            Dim objNew As clsGXEmployees = MapEmployees(objOld)

            Dim strEmpNum As String = objNew.EmployeeNumber
            Dim strEmpNumUp As String = strEmpNum.ToUpperInvariant
            Dim intSuffix As Integer = 0

            ' lstErrorDescriptions holds the upper-cased employee numbers already inserted, so
            ' duplicates are found without regard to case. Each candidate is built from the
            ' unsuffixed number. For example, "a1" after "A1" becomes "a1 (1)", and "a1 (2)" if
            ' "A1 (1)" is also taken.
            While lstErrorDescriptions.Contains(strEmpNumUp)
                intSuffix += 1
                strEmpNum = objNew.EmployeeNumber + " (" + intSuffix.ToString + ")"
                strEmpNumUp = strEmpNum.ToUpperInvariant
            End While

            'Means in the while loop above, we found atleast
            'one duplicate employee number after GX. So we add a
            'numeric suffix. Now putting in the array as we will
            'add these employee numbers also to the array at the bottom
            'of this method.
            If intSuffix > 0 Then
                objNew.EmployeeNumber = strEmpNum
                ' A renamed employee is logged as info only, so the conversion carries on.
                AddConversionError(utlMsg.GetString(5167, objOld.EmployeeNumber, strEmpNum, ""), objOld.EmployeeNo.ToString, menmErrType.intInfoOnly)
            End If

            If Not objNew.IsValidForInsert(lstDummy, lstBenef, lstDeducts) Then
                mstrErrID = objOld.EmployeeNo.ToString
                Return False
            End If

            prvGXEmployees.Insert(objNew)
            ' The final, possibly suffixed, number is stored so that later employees collide with
            ' it too.
            lstErrorDescriptions.Add(strEmpNumUp)
            ' Dictionary.Add throws on a repeated old EmployeeNo, so old employee numbers must be
            ' unique.
            mdctPayrollEmployeesMap.Add(objOld.EmployeeNo, objNew.EmployeeID)
            mdctEmployeeTaxTableMap.Add(objOld.EmployeeNo, objNew.TaxTable)
        Next

        Return True

    End Function

#End Region

#End Region

#Region "Payroll Info"

    Private Function ConvertPayrollInfo() As Boolean
        Dim intNumRatesUsed As Integer = 0
        Dim objOld As iclsPayrollInfo = iprvPayrollInfo.GetRecord()

        ' The tier count comes from the highest non-zero rate, even if lower rates are zero. For
        ' example, rates 0, 0, 5 count as 3 tiers, and the check below rejects them because rate 1
        ' is not positive.
        If objOld.VacationRate3 > 0 Then
            intNumRatesUsed = 3
        ElseIf objOld.VacationRate2 > 0 Then
            intNumRatesUsed = 2
        ElseIf objOld.VacationRate1 > 0 Then
            intNumRatesUsed = 1
        Else
            intNumRatesUsed = 0
        End If

        If Not PreValidatePayrollInfo(objOld, intNumRatesUsed) Then
            Return False
        End If

        Dim objNew As clsGXPayrollSettings = MapPayrollSettings(objOld)

        If Not objNew.IsValidForInsert(intNumRatesUsed) Then
            mstrErrID = "1"
            Return False
        End If

        prvGXPayrollSettings.Insert(objNew)
        ' The remittance period lengths are stored only after the settings are inserted. They stay
        ' unchanged if validation fails.
        mintPayrollInfoRemitLength = objOld.RemitPeriodLength
        mintPayrollWCBRemitLength = objOld.WCBRemitPeriodLength
        Return True
    End Function

    ''' <summary>
    ''' Every check runs without stopping early, so one pass logs each missing account or contact.
    ''' The result is False if any check failed.
    ''' </summary>
    Private Function PreValidatePayrollInfo(objOld As iclsPayrollInfo, intNumRatesUsed As Integer) As Boolean
        Dim blnOk As Boolean = True

        If Not (CheckIfAcctExistsAndIsPostable(objOld.PayrollBankAcctNo)) Then
            blnOk = False
        End If

        If Not (CheckIfAcctExistsAndIsPostable(objOld.VacationLiabAcctNo)) Then
            blnOk = False
        End If

        If Not (CheckIfAcctExistsAndIsPostable(objOld.AdvancesAcctNo)) Then
            blnOk = False
        End If

        If Not (CheckIfAcctExistsAndIsPostable(objOld.HSFAcctNo)) Then
            blnOk = False
        End If

        If Not (CheckIfAcctExistsAndIsPostable(objOld.WCBAcctNo)) Then
            blnOk = False
        End If

        If Not (CheckIfContactExists(objOld.RemitCardNo)) Then
            blnOk = False
        End If

        If Not (CheckIfContactExists(objOld.QuebecRemitCardNo)) Then
            blnOk = False
        End If

        If Not (CheckIfContactExists(objOld.WCBRemitCardNo)) Then
            blnOk = False
        End If

        If intNumRatesUsed = 3 Then
            ' GX conv code that validates the accrual rates
            If (objOld.VacationRate3 <= objOld.VacationRate2 Or _
                objOld.VacationStart3 <= objOld.VacationStart2 Or _
                objOld.VacationRate2 <= objOld.VacationRate1 Or _
                objOld.VacationStart2 <= objOld.VacationStart1 Or _
                objOld.VacationRate1 <= 0 Or _
                objOld.VacationStart1 < 0) Then

                AddConversionError(utlMsg.GetString(5372, "", "", ""), String.Empty, menmErrType.intAbort)
                blnOk = False
            End If
        ElseIf intNumRatesUsed = 2 Then
            ' GX conv code that validates the accrual rates
            If (objOld.VacationRate2 <= objOld.VacationRate1 Or _
                objOld.VacationStart2 <= objOld.VacationStart1 Or _
                objOld.VacationRate1 <= 0 Or _
                objOld.VacationStart1 < 0) Then
                AddConversionError(utlMsg.GetString(5372, "", "", ""), String.Empty, menmErrType.intAbort)
                blnOk = False
            End If
        ElseIf intNumRatesUsed = 1 Then
            ' GX conv code that validates the accrual rates
            If objOld.VacationRate1 <= 0 Or _
                objOld.VacationStart1 < 0 Then
                AddConversionError(utlMsg.GetString(5372, "", "", ""), String.Empty, menmErrType.intAbort)
                blnOk = False
            End If
        End If

        Return blnOk
    End Function

    Private Function CheckIfAcctExistsAndIsPostable(intAcctNum As Integer) As Boolean
        Dim blnOk As Boolean = True

        ' Relies on mdctAccountMap already holding the converted accounts. An unmapped or
        ' non-postable account is logged as an abort.
        If Not mdctAccountMap.ContainsKey(intAcctNum) Then
            AddConversionError(utlMsg.GetString(5314, intAcctNum.ToString, "", ""), intAcctNum.ToString, menmErrType.intAbort)
            blnOk = False
            Return blnOk
        Else
            Dim objAcctNew1 As clsGXAccounts = prvGXAccounts.GetByKey(mdctAccountMap(intAcctNum))
            If Not objAcctNew1.IsPostable Then
                AddConversionError(utlMsg.GetString(5319, intAcctNum.ToString + " - " + objAcctNew1.Description, "", ""), intAcctNum.ToString, menmErrType.intAbort)
                blnOk = False
                Return blnOk
            End If
        End If
        Return blnOk
    End Function

    Private Function CheckIfContactExists(intContactNum As Integer) As Boolean
        Dim blnOk As Boolean = True
        If Not mdctContactsMap.ContainsKey(intContactNum) Then
            blnOk = False
            AddConversionError(utlMsg.GetString(5316, intContactNum.ToString, "", ""), intContactNum.ToString, menmErrType.intAbort)
        End If
        Return blnOk
    End Function
#End Region


#Region "Invoice/Cheque Templates"
    Private Function ConvertChequeTemplate() As Boolean
        Dim objMainList As ArrayList = iprvChequeTemplate.GetArrayListAll

        For Each objOld As iclsChequeTemplate In objMainList
            Dim objClsNew As clsGXChequeTemplates = MapChequeTemplates(objOld)
            If Not objClsNew.IsValidForInsert Then
                mstrErrID = objOld.ChequeTemplateId.ToString
                Return False
            End If
            prvGXChequeTemplates.Insert(objClsNew)
            mdctChequeTemplateMap.Add(objOld.ChequeTemplateId, objClsNew.ChequeTemplateID)
        Next
        Return True
    End Function

    Private Function ConvertInvoiceTemplate() As Boolean
        Dim objMainList As ArrayList = iprvInvoiceTemplate.GetArrayListAll

        For Each objOld As iclsInvoiceTemplate In objMainList
            Dim objclsNew As clsGXInvoiceTemplates = MapInvoiceTemplates(objOld)
            If Not objclsNew.IsValidForInsert Then
                mstrErrID = objOld.InvoiceTemplateId.ToString
                Return False
            End If
            prvGXInvoiceTemplates.Insert(objclsNew)
            mdctInvoiceTemplateMap.Add(objOld.InvoiceTemplateId, objclsNew.InvoiceTemplateID)
        Next

        Return True
    End Function


#End Region


#Region "Preferences"

    Private Function ConvertPreferences() As Boolean
        Dim objOld As iclsPreferenceInfo = iprvPreferenceInfo.GetByKey
        ' Only a positive preference bank account replaces the value already in
        ' mintPrefBankAcctNo.
        If objOld.PrefBankAcctNo > 0 Then
            mintPrefBankAcctNo = objOld.PrefBankAcctNo
        End If

        Dim objNew As clsGXPreferences = MapPreferences(objOld)
        If Not objNew.IsValidForInsert Then
            mstrErrID = "1"
            Return False
        Else
            prvGXPreferences.Insert(objNew)
            Return True
        End If

    End Function

#End Region

#Region "Transactions and Details"

    Private Function ConvertTransactions() As Boolean
        Dim objMainList As ArrayList
        Dim blnDiscard As Boolean
        Dim blnIsApRe As Boolean
        Dim dctReverseChainMap As New Dictionary(Of String, Integer)

        Dim blnRet As Boolean = True

        Try
            objMainList = iprvTransactions.GetArrayList("", "TransactionNo ASC")
            mdctOldChequeQ = iprvChequeQueue.GetPrintedDictionary("Printed = 'Y'", "ChequeNo ASC")
            mdctOldInvoiceQ = iprvInvoiceQueue.GetPrintedDictionary("Printed = 'Y'", "InvoiceNo ASC")
            'Defended/due to some suspect data, AEimport which works best in cases of single transaction.
            'In cases where there is a reversal, it must be in the same denominated currency else import will fail
            'here we are making a lists of transactions setting Revtransdetailnos in the transaction detail table,
            'so that if it is a foreign currency payment then we find a case like a get proper transaction no 
            ' A problem arose with dealing with pure reversal case hence adding an array list of firstly pure reversals
            'if reverse happened all items discarded so no vendor assigned
            Dim arrRevTransactions As New ArrayList
            Dim arrTransactionDetailList As New ArrayList
            Dim arrPureReversal As New List(Of Integer)

            'find Reversed Transactions Else we might encount error
            arrRevTransactions = iprvTransactions.GetArrayList("RevTransNo > 0 AND (Type = 'R' or Type = 'P')", String.Empty)
            For Each objOldTransactions As iclsTransactions In arrRevTransactions
                ' Collects later Y or H details that point back at this reversed P or R
                ' transaction through RefTransNo. The TransactionNo of each such detail is treated
                ' as a pure reversal and added once.
                arrTransactionDetailList = iprvTransactionsDetails.GetArrayList("(RevTransDetailNo > 0 AND TransactionNo > " & objOldTransactions.RevTransNo & " AND RefTransNo = " & objOldTransactions.TransactionNo & ") And (Type = 'Y' OR Type = 'H')", String.Empty)

                For Each objOldTransactionDetails As iclsTransactionsDetails In arrTransactionDetailList
                    If Not arrPureReversal.Contains(objOldTransactionDetails.TransactionNo) Then arrPureReversal.Add(objOldTransactionDetails.TransactionNo)
                Next
            Next
            ' find reversing Transactions Else there will be conversion error as described above
            For Each objOld As iclsTransactions In objMainList
                ' Pure reversals, and transactions that reverse one of them, are never inserted.
                ' They never enter mdctTransactionsMap, so PreValidateTransactionDetails later
                ' discards all of their details.
                If arrPureReversal.Contains(objOld.TransactionNo) = False AndAlso arrPureReversal.Contains(objOld.RevTransNo) = False Then
                    mstrCurrentModule = "Transactions"

                    blnIsApRe = False
                    blnDiscard = False
                    ' A transaction dated outside the current fiscal year aborts the whole run
                    ' here and sets mblnIssue, without reaching the reversal update.
                    If Not PrevalidateTransaction(objOld, blnDiscard) Then
                        mblnIssue = True
                        Return False
                    End If

                    If Not blnDiscard Then
                        Dim objNew As clsGXTransactions = MapTransactions(objOld, blnIsApRe)

                        If Not objNew.IsValidForInsert(New List(Of clsGXTransactionDetails), True) Then
                            mstrErrID = objOld.TransactionNo.ToString
                            blnRet = False
                            ' Leaving with blnRet False also skips the reversal update below.
                            Exit For
                        End If

                        prvGXTransactions.Insert(objNew)
                        mdctTransactionsMap.Add(objOld.TransactionNo, objNew.TransactionID)

                        ' Remittances are only created for transactions that are not opening
                        ' balances.
                        If objOld.GSTRefNo > 0 And objOld.OpenBal = "N" Then

                            If Not ProcessTaxReturnTransactions(objNew, objOld.GSTRefNo, True) Then
                                Return False
                            End If

                        End If
                        If objOld.PSTRefNo > 0 And objOld.OpenBal = "N" Then
                            If Not ProcessTaxReturnTransactions(objNew, objOld.PSTRefNo, False) Then
                                Return False
                            End If
                        End If

                        If blnIsApRe Then
                            'String here is TransID, Integer is RevTransNo
                            dctReverseChainMap.Add(objNew.TransactionID, objOld.RevTransNo)
                        End If
                    End If

                End If
            Next
            If blnRet Then
                ' Reversal links are set only after every transaction is inserted, so the reversed
                ' transaction's new ID is in mdctTransactionsMap whatever the input order.
                If dctReverseChainMap.Count > 0 Then
                    If Not UpdateReversedTransactions(dctReverseChainMap) Then
                        blnRet = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception is logged through glbError with code -1 and reported as a False
            ' result.
            glbError.SetError(ex, -1, "", "", "")
            blnRet = False
        End Try

        Return blnRet
    End Function

    Private Function PrevalidateTransaction(objOld As iclsTransactions, ByRef blnDiscard As Boolean) As Boolean
        If objOld.DateFld < mobjCurrentFiscalYear.FiscalYearBegin OrElse objOld.DateFld > mobjCurrentFiscalYear.FiscalYearEnd Then
            AddConversionError(utlMsg.GetString(5194, _
                                                "", "", ""), objOld.TransactionNo.ToString, menmErrType.intAbort)
            Return False
        End If

        ' Payments and receipts with a zero amount are discarded rather than treated as an error.
        If (objOld.Type = "P" OrElse objOld.Type = "R") AndAlso objOld.Amount = 0 Then
            blnDiscard = True
        End If

        Return True
    End Function

    'Called from ConvertTransactions. Picks up the tax returns list from ae old and converts
    'the same to gx tax remittances
    Private Function ProcessTaxReturnTransactions(objTransaction As clsGXTransactions, intReturnNumber As Integer, blnIsGST As Boolean) As Boolean
        Dim intRemitType As Integer
        Dim objTaxRemit As New clsGXTaxRemittances
        Dim strType As String
        Dim dtGXEndDate As Date

        If blnIsGST Then
            strType = "GST"
            intRemitType = 1
        Else 'This can only be PST
            strType = "PST"
            intRemitType = 2
        End If

        mstrCurrentModule = "Transactions - " + strType
        'In AE Old tax returns are per invoice/cheques. 
        'Multiple invoices/cheques return one tax return in AE old with the report number
        'same as the invoice no of the first invoice/cheque of the series.
        'Since it says the first invoice, it is also possible that the first one in the
        'series of invoices/cheques for the same tax return is a non-taxable invoice/cheque
        'or a journal entry. Thus we cannot use any logic that is based for instance on 
        'the last tax return no number or the transaction no of the first invoice/cheque
        'with that tax return no., to determine the tax return period start date.

        'Since in AE GX the report number is a running number and not a 
        'reference to the Invoice/Number, we cannot use logic based on that either.
        'So to find the start date for the GX tax rem period, we look at the doc date
        'of the last transaction in the old ae series of invoices i.e. the returns 
        'transaction no. and set the period to follow immediately from the day after that.

        'What is really used is the date of the invoice with the highest
        'transaction no. among all the invoices/cheques that have been clubbed into this
        'tax return.

        objTaxRemit.TaxRemittanceNumber = intReturnNumber
        objTaxRemit.TransactionID = objTransaction.TransactionID
        ' Return number 1 and opening-balance transactions have no earlier return to follow, so
        ' they start at the beginning of the fiscal year.
        If intReturnNumber = 1 OrElse objTransaction.IsOpeningBalance Then
            objTaxRemit.StartDate = mobjCurrentFiscalYear.FiscalYearBegin
        Else
            dtGXEndDate = iprvTransactions.gdtDC_DocDate(iprvTransactions.GetTransNoByTaxRefNo(strType, intReturnNumber - 1))
            ' This is the default Date value, which means no document date was found for the
            ' previous return. The period then starts at the beginning of the fiscal year.
            If dtGXEndDate = #12:00:00 AM# Then
                objTaxRemit.StartDate = mobjCurrentFiscalYear.FiscalYearBegin
            Else
                ' The period starts the day after the previous return's document date. For
                ' example, a previous return dated 31 March gives a start of 1 April, and StopDate
                ' is this return's document date.
                objTaxRemit.StartDate = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 1, iprvTransactions.gdtDC_DocDate(iprvTransactions.GetTransNoByTaxRefNo(strType, intReturnNumber - 1)))
            End If
        End If
        objTaxRemit.StopDate = iprvTransactions.gdtDC_DocDate(iprvTransactions.GetTransNoByTaxRefNo(strType, intReturnNumber))

        objTaxRemit.RemittanceType = intRemitType

        If Not objTaxRemit.IsValidForInsertUpdateGen Then
            Return False
        End If

        prvGXTaxRemittances.Insert(objTaxRemit)

        If blnIsGST Then
            ' Dictionary.Add throws if the same return number is processed twice.
            ' ConvertTransactions catches that and returns False.
            mdctGSTTaxRemittances.Add(intReturnNumber, objTaxRemit.TaxRemittanceID)
        Else
            mdctPSTTaxRemittances.Add(intReturnNumber, objTaxRemit.TaxRemittanceID)
        End If

        Return True
    End Function

    Private Function UpdateReversedTransactions(dctReverseMap As Dictionary(Of String, Integer)) As Boolean
        mstrCurrentModule = "Transactions - Update Reversed"
        Try
            For Each kvpReverseMap As KeyValuePair(Of String, Integer) In dctReverseMap
                ' RevTransNo is looked up among the converted old transaction numbers. A reversed
                ' transaction that was not converted leaves its reversing row unlinked.
                If Not mdctTransactionsMap.ContainsKey(kvpReverseMap.Value) Then
                    Continue For
                End If
                Dim strTransIDBeingReversed As String = mdctTransactionsMap(kvpReverseMap.Value)
                Dim objTransExisting As clsGXTransactions = prvGXTransactions.GetByKey(kvpReverseMap.Key)
                objTransExisting.TransactionIDBeingReversed = strTransIDBeingReversed

                ' A row that fails validation is left unlinked without an error.
                If objTransExisting.IsValidForInsertUpdateGen() Then
                    prvGXTransactions.Update(objTransExisting)
                End If

            Next
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function

    Private Function ConvertTransactionDetails() As Boolean
        Dim objTDList As ArrayList = iprvTransactionsDetails.GetArrayListAll
        Dim blnDiscard As Boolean
        Dim blnOk As Boolean
        Dim blnIgnoreReverseCheck As Boolean

        'String here is TransID, Integer is RevTransNo
        Dim dctReverseChainMap As New Dictionary(Of String, Integer)
        'To store the TD IDs of details saved in details table in the same order,
        'so that when it comes to the parent update stage we can directly extract
        'the respective olddetailno out of the disk only if it has not already
        'been read inside it (there is a db read inside GetOldDetailNo).
        'The only disadvantage is that if O or M records are not in sequential order
        'and there are O records after the M records then updates will take place
        'but the parent detail no will be found not with a disk read but from RAM.
        'Parentdetailno cannot be empty or 0 if it has been set at all.
        Dim dctDerivedDetailsMap As New Dictionary(Of String, String)
        'Since O's for M's can never be reversed we don't need all combinations of 
        'TransactionNo/RevTransNo in below
        Dim dctMainDetailsMap As New Dictionary(Of String, String)
        Dim dctMainDetailsWithoutGroupMap As New Dictionary(Of String, String)
        Dim dctOldNoNewIDMap As New Dictionary(Of Integer, String)

        For Each objOld As iclsTransactionsDetails In objTDList

            blnDiscard = False
            blnOk = False
            blnIgnoreReverseCheck = False

            If Not PreValidateTransactionDetails(objOld, blnDiscard, blnIgnoreReverseCheck) Then
                Return False
            End If

            If Not blnDiscard Then
                ' A non-zero opening balance on a mapped account may be moved to another account
                ' before mapping. CheckPrimaryAccountWithBalanceBug changes AcctNo on the object
                ' itself.
                If mdctAccountMap.ContainsKey(objOld.AcctNo) AndAlso objOld.OpenBal = "Y" AndAlso objOld.Amount <> 0 Then
                    CheckPrimaryAccountWithBalanceBug(objOld)
                End If

                Dim objNewTD As clsGXTransactionDetails

                'Force opening balance settings for the AR, AP and retained earnings accounts.
                If objOld.OpenBal = "Y" AndAlso _
                        (objOld.TransactionNo = 0 OrElse objOld.TransactionNo = 1) Then
                    If objOld.AcctNo = mobjMandatoryOld.AccountsReceivableAcct Then
                        If mblnModifiedAR Then
                            objOld = mobjTransDetailAR
                        End If
                    ElseIf objOld.AcctNo = mobjMandatoryOld.AccountsPayableAcct Then
                        If mblnModifiedAP Then
                            objOld = mobjTransDetailAP
                        End If
                    ElseIf objOld.AcctNo = mobjMandatoryOld.RetainedEarningsAcct Then
                        If mblnModifiedAP OrElse mblnModifiedAR Then
                            objOld = mobjTransDetailRE
                        End If
                    End If

                End If

                objNewTD = MapTransactionDetails(objOld, blnOk)

                If blnIgnoreReverseCheck Then
                    objNewTD.IgnoreReverseChargeCheck = True
                End If

                If Not objNewTD.IsValidForInsert(False, False) Then
                    mstrErrID = objOld.TransactionDetailNo.ToString
                    Return False
                End If
                prvGXTransactionDetails.Insert(objNewTD)
                mdctTransactionDetailsMap.Add(objOld.TransactionDetailNo, objNewTD.TransactionDetailID)

                If blnOk Then
                    ' Only details for which MapTransactionDetails set blnOk can later be linked
                    ' as the reversed side.
                    dctReverseChainMap.Add(objNewTD.TransactionDetailID, objOld.RevTransDetailNo)
                    dctOldNoNewIDMap.Add(objOld.TransactionDetailNo, objNewTD.TransactionDetailID)
                End If

                ' A later detail whose RevTransDetailNo matches an earlier detail still held in
                ' dctOldNoNewIDMap links the two rows. The earlier row gets
                ' TransactionDetailIDBeingReversed set to the new row's ID. That entry is then
                ' removed, so each old detail is linked at most once. The link is only made when
                ' the reversed detail was read before the reversing one.
                If dctOldNoNewIDMap.ContainsKey(objOld.RevTransDetailNo) Then
                    Dim objExistingTransDetail As clsGXTransactionDetails = prvGXTransactionDetails.GetByKey(dctOldNoNewIDMap(objOld.RevTransDetailNo))
                    objExistingTransDetail.TransactionDetailIDBeingReversed = objNewTD.TransactionDetailID
                    objExistingTransDetail.IgnoreReverseChargeCheck = True
                    If Not objExistingTransDetail.IsValidForUpdate(False, False) Then
                        Return False
                    End If
                    prvGXTransactionDetails.Update(objExistingTransDetail)
                    dctOldNoNewIDMap.Remove(objOld.RevTransDetailNo)
                End If

                If objOld.DetailType = "M" Then
                    ' The key has the form "TransactionNo,DetailNo,DetailGroup", for example
                    ' "120,3,2". A second M row with the same key makes Add throw.
                    dctMainDetailsMap.Add(objOld.TransactionNo & "," & objOld.DetailNo & "," & objOld.DetailGroup, objNewTD.TransactionDetailID)
                    ' For the group-less key "120,3", the first M row read wins.
                    If Not dctMainDetailsWithoutGroupMap.ContainsKey(objOld.TransactionNo & "," & objOld.DetailNo) Then
                        dctMainDetailsWithoutGroupMap.Add(objOld.TransactionNo & "," & objOld.DetailNo, objNewTD.TransactionDetailID)
                    End If
                End If

                If objOld.DetailType = "D" Then
                    dctDerivedDetailsMap.Add(objNewTD.TransactionDetailID, objOld.TransactionNo & "," & objOld.DetailNo & "," & objOld.DetailGroup)
                End If

            End If

        Next

        ' Parent links for D rows are set only when dctDerivedDetailsMap has at least one entry.
        If dctDerivedDetailsMap.Count > 0 Then
            UpdateDerivedTransactionDetails(dctDerivedDetailsMap, dctMainDetailsMap, dctMainDetailsWithoutGroupMap)
        End If

        Return True

    End Function

    Private Function PreValidateTransactionDetails(objOld As iclsTransactionsDetails, ByRef blnDiscard As Boolean, _
                                                   ByRef blnIgnoreReverseCheck As Boolean) As Boolean

        ' AcctNo may hold either an account or a contact number. A detail that matches neither
        ' aborts the conversion.
        If Not mdctAccountMap.ContainsKey(objOld.AcctNo) AndAlso Not mdctContactsMap.ContainsKey(objOld.AcctNo) Then
            AddConversionError(utlMsg.GetString(5237, objOld.AcctNo.ToString, "", ""), objOld.TransactionDetailNo.ToString, menmErrType.intAbort)
            Return False
        End If

        'We do not want to use this on Transactions Reversed by FX Control
        If objOld.RevTransDetailNo > 0 AndAlso objOld.RefTransNo > 0 Then
            Dim oldTransaction As iclsTransactions = iprvTransactions.GetByKey(objOld.RefTransNo)
            If oldTransaction IsNot Nothing Then
                If oldTransaction.RevTransNo > objOld.TransactionNo Then
                    blnIgnoreReverseCheck = True
                End If
            End If
        End If

        ' Details of transactions that were discarded or skipped as reversals are dropped without
        ' an error.
        If Not mdctTransactionsMap.ContainsKey(objOld.TransactionNo) Then
            blnDiscard = True
        End If

        ' Zero-amount O details are dropped.
        If objOld.Type = "O" AndAlso objOld.Amount = 0 Then
            blnDiscard = True
        End If

        Return True

    End Function

    Private Sub CheckPrimaryAccountWithBalanceBug(ByRef objOld As iclsTransactionsDetails)
        Dim objOldAcct As iclsAccounts = iprvAccounts.GetByKey(objOld.AcctNo)

        If objOldAcct Is Nothing Then
            Exit Sub
        End If

        If Not iprvAccounts.IsPostable(objOldAcct.ClassCode) Then
            ' Takes the first account above this number with class code "S". The info message is
            ' logged whenever one is found, but AcctNo only changes if that account was also
            ' converted.
            Dim objOldNextHigherAcct As iclsAccounts = iprvAccounts.GetFirstAccount("AcctNo > " & utlData.DbString(objOld.AcctNo) & " AND CLASSCODE = " & utlData.DbString("S"), "")
            If objOldNextHigherAcct IsNot Nothing Then
                Dim strOpeningBalAcct As String = objOldAcct.AcctNo.ToString & " - " & objOldAcct.Description
                Dim strHigherAcct As String = objOldNextHigherAcct.AcctNo.ToString & " - " & objOldNextHigherAcct.Description

                AddConversionError(utlMsg.GetString(5317, strOpeningBalAcct, strHigherAcct, ""), objOld.TransactionDetailNo.ToString, menmErrType.intInfoOnly)
                If mdctAccountMap.ContainsKey(objOldNextHigherAcct.AcctNo) Then
                    objOld.AcctNo = objOldNextHigherAcct.AcctNo
                End If
            End If
        End If
    End Sub

    Private Function UpdateReversedTransactionDetails(dctReverseMap As Dictionary(Of String, Integer)) As Boolean
        Dim strTransDetailIDBeingReversed As String
        Dim objTDExisting As clsGXTransactionDetails

        For Each kvpReverseMap As KeyValuePair(Of String, Integer) In dctReverseMap

            strTransDetailIDBeingReversed = mdctTransactionDetailsMap(kvpReverseMap.Value)

            objTDExisting = prvGXTransactionDetails.GetByKey(kvpReverseMap.Key)
            objTDExisting.TransactionDetailIDBeingReversed = strTransDetailIDBeingReversed

            If objTDExisting.IsValidForInsertUpdateGen() Then
                prvGXTransactionDetails.Update(objTDExisting)
            End If

        Next
        Return True
    End Function

    Private Function UpdateDerivedTransactionDetails(dctTDDerivedMap As Dictionary(Of String, String), _
                                                     dctTDMainsMap As Dictionary(Of String, String), _
                                                     dctTDMainsMapNoGroup As Dictionary(Of String, String)) As Boolean
        Dim strTransDetailIDParent As String
        Dim objTDExisting As clsGXTransactionDetails
        Dim strKey As String

        For Each kvpDerivedMap As KeyValuePair(Of String, String) In dctTDDerivedMap
            If dctTDMainsMap.ContainsKey(kvpDerivedMap.Value) Then
                strTransDetailIDParent = dctTDMainsMap(kvpDerivedMap.Value)
            Else
                ' The fallback drops the group part, so "120,3,2" becomes "120,3". With no match,
                ' the parent ID is set to an empty string.
                strKey = kvpDerivedMap.Value.Substring(0, kvpDerivedMap.Value.LastIndexOf(","))
                If dctTDMainsMapNoGroup.ContainsKey(strKey) Then
                    strTransDetailIDParent = dctTDMainsMapNoGroup(strKey)
                Else
                    strTransDetailIDParent = String.Empty
                End If
            End If

            objTDExisting = prvGXTransactionDetails.GetByKey(kvpDerivedMap.Key)
            objTDExisting.DetailRowParentID = strTransDetailIDParent

            If objTDExisting.IsValidForInsertUpdateGen() Then
                prvGXTransactionDetails.Update(objTDExisting)
            End If

        Next
        Return True
    End Function

#End Region

#End Region

End Class
End Namespace
