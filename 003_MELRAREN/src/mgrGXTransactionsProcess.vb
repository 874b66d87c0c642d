''' <summary>
''' Builds the double-entry transaction (header and detail rows) that the entry screens, payroll,
''' remittances and opening balances hand to mgrGXTransactions for insert. Nothing is written
''' here: a Process method fills the header and detail list, which GetHeader and GetDetails return,
''' or sets glbError and returns False.
''' Rows: an "H" row for the header account (bank, receivable or payable), one "M" row per screen
''' line, "D" rows derived from a line (inventory moves, inventory adjustment offsets) and "T" rows
''' totalling each tax account.
''' </summary>
Friend Class mgrGXTransactionsProcess

#Region " Variables "

    Private mobjHeader As clsGXTransactions
    Private mlstDetails As List(Of clsGXTransactionDetails)

#End Region

#Region " Results "

    Public Function GetHeader() As clsGXTransactions
        Return mobjHeader
    End Function

    Public Function GetDetails() As List(Of clsGXTransactionDetails)
        Return mlstDetails
    End Function

#End Region

#Region " Screen transactions "

    ''' <summary>
    ''' Converts a screen-shaped transaction (the memorized-transaction form used by the entry,
    ''' inventory and FMPro screens) into its posting rows. Each screen line is posted on the side
    ''' opposite the header account, unless its type's default column is the header's (an expense on
    ''' a deposit), which stays on that side and counts against the total as the entry screen
    ''' balances it; a negative line goes on the other side. strEditTransactionID is the
    ''' transaction being edited; mgrGXTransactions.ReverseInsertTransaction reverses it, so it does
    ''' not change the rows built here.
    ''' </summary>
    Public Function ProcessTransaction(ByVal objMemHeader As clsGXMemorizedTransactions,
                                       ByVal lstMemDetails As List(Of clsGXMemorizedTransactionDetails),
                                       ByVal strEditTransactionID As String) As Boolean

        Dim objTT As clsGXTransactionType = mgrGXStatic.StTransactionType(objMemHeader.TransactionType)
        If objTT Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXTransactions.menmFields.TransactionType, "TransactionType", "", "")
            Return False
        End If

        mobjHeader = GetHeaderFromScreen(objMemHeader)
        mlstDetails = New List(Of clsGXTransactionDetails)

        ' An inventory adjustment has no header row: the inventory lines are offset against the
        ' inventory adjustment account of each inventory account.
        Dim blnHasHeaderRow As Boolean = (objTT.HeaderDetailType <> String.Empty And objTT.ID <> "I")
        Dim decTotal As Decimal = 0D
        Dim dicOffsets As New Dictionary(Of String, Decimal)
        Dim dicTaxes As New Dictionary(Of String, Decimal)

        Dim lstSorted As New List(Of clsGXMemorizedTransactionDetails)(lstMemDetails)
        lstSorted.Sort()

        For Each objMem As clsGXMemorizedTransactionDetails In lstSorted

            ' The column a positive amount goes to: opposite the header row, or the line's own.
            Dim strColumn As String
            If blnHasHeaderRow Then
                Dim objLineType As clsGXTransactionDetailType = mgrGXStatic.StTransactionDetailType(objMem.TransactionDetailType)
                strColumn = If(objLineType IsNot Nothing AndAlso objLineType.DefaultColumn = objTT.DefaultColumn, objTT.DefaultColumn, OtherColumn(objTT.DefaultColumn))
            ElseIf objMem.OriginalColumn <> String.Empty Then
                strColumn = objMem.OriginalColumn
            Else
                Dim objTDT As clsGXTransactionDetailType = mgrGXStatic.StTransactionDetailType(objMem.TransactionDetailType)
                strColumn = If(objTDT Is Nothing, String.Empty, objTDT.DefaultColumn)
                If strColumn = String.Empty Then strColumn = "D"
            End If

            Dim decSign As Decimal = If(blnHasHeaderRow And strColumn = objTT.DefaultColumn, -1D, 1D)
            If objMem.TransactionDetailType = "H" Or objMem.TransactionDetailType = "Y" Then
                decTotal += decSign * AddPayments(objMem, strColumn)
            Else
                Dim decLine As Decimal = AddLine(objMem, strColumn, dicOffsets, dicTaxes)
                If decLine = Decimal.MinValue Then Return False
                decTotal += decSign * decLine
            End If
        Next

        ' One total row per tax; the lines keep their own tax amounts.
        For Each kvp As KeyValuePair(Of String, Decimal) In dicTaxes
            If kvp.Value <> 0 Then
                mlstDetails.Add(NewDetail(kvp.Key, GetTaxAccountID(kvp.Key), mobjHeader.Description, kvp.Value, 0D, 0, "T"))
            End If
        Next

        ' Inventory adjustment offsets, one row per adjustment account; a transfer nets to nothing.
        For Each kvp As KeyValuePair(Of String, Decimal) In dicOffsets
            If kvp.Value <> 0 Then
                mlstDetails.Add(NewDetail("V", kvp.Key, mobjHeader.Description, -kvp.Value, 0D, 0, "D"))
            End If
        Next

        If blnHasHeaderRow Then
            mobjHeader.Amount = decTotal
            Dim strAccountID As String
            Dim strContactID As String = String.Empty
            Select Case objTT.ID
                Case "P"
                    strAccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID
                    strContactID = objMemHeader.ContactID
                Case "R"
                    strAccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID
                    strContactID = objMemHeader.ContactID
                Case Else
                    strAccountID = objMemHeader.BankAccountID
            End Select
            Dim objH As clsGXTransactionDetails = NewDetail(objTT.HeaderDetailType, strAccountID, mobjHeader.Description,
                                                            Signed(decTotal, objTT.DefaultColumn), 0D, 0, "H")
            objH.ContactID = strContactID
            objH.ScreenAmount = objMemHeader.Amount
            mlstDetails.Insert(0, objH)
        Else
            mobjHeader.Amount = utlCmn.Round(objMemHeader.Amount, 2)
        End If

        Return True

    End Function

    Private Function GetHeaderFromScreen(ByVal objMem As clsGXMemorizedTransactions) As clsGXTransactions

        Dim obj As clsGXTransactions = mgrGXTransactions.GetStandardHeader(objMem.ScreenEnteredWith, objMem.TransactionType, objMem.TransactionDate,
                                                                          objMem.Reference, objMem.Description, objMem.InternalNotes, objMem.ExternalNotes)
        With obj
            ' Rates kept on the screen (for example those of a transaction being edited) win over
            ' the current business settings.
            If objMem.PSTBasis <> String.Empty Then
                .GSTRate = objMem.GSTRate
                .PSTRate = objMem.PSTRate
                .PSTBasis = objMem.PSTBasis
                .PSTDetail = objMem.PSTDetail
            End If
            If objMem.IsOpeningBalance Then .IsOpeningBalance = True
            ' Entered on a screen of this version, so the history screen's full edit can reopen it
            ' (as the conversion marks entries, an opening balance is not).
            .IsFullyEditable = Not .IsOpeningBalance
            .NameAndAddress = objMem.NameAndAddress
            .Memo = objMem.Memo
            .PSAContactID = objMem.PSAContactID
            .IsCash = objMem.IsCash
            .IsCheque = objMem.IsCheque
            .IsCreditCard = objMem.IsCreditCard
            .IsCharge = objMem.IsCharge
            .PrintChecked = objMem.PrintChecked
            .RemittanceType = objMem.RemittanceType
            .Fitid = objMem.Fitid
            .WasAddedFromApp = objMem.WasAddedFromApp
        End With
        Return obj

    End Function

    ''' <summary>
    ''' Posts one screen line and, for an account tied to inventory, the inventory rows; its GST and
    ''' PST are added to dicTaxes (by tax detail type, debit-positive). Returns the amount the line
    ''' adds on its side (taxes included), or Decimal.MinValue after setting glbError.
    ''' </summary>
    Private Function AddLine(ByVal objMem As clsGXMemorizedTransactionDetails, ByVal strColumn As String,
                             ByVal dicOffsets As Dictionary(Of String, Decimal), ByVal dicTaxes As Dictionary(Of String, Decimal)) As Decimal

        Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAccount(objMem.AccountID)
        Dim decAmount As Decimal = utlCmn.Round(objMem.Total, 2)
        Dim decGST As Decimal = utlCmn.Round(objMem.GSTAmount, 2)
        Dim decPST As Decimal = utlCmn.Round(objMem.PSTAmount, 2)
        Dim blnSale As Boolean = (strColumn = "C")
        Dim decLineTotal As Decimal = decAmount + decGST + decPST

        ' PST on a purchase goes into the cost unless the business keeps it apart.
        Dim blnPSTInLine As Boolean = (Not blnSale And mobjHeader.PSTDetail <> "S")
        If blnPSTInLine Then decAmount += decPST

        ' A line with no amount still carries its quantity on the side the quantity points to.
        Dim strSide As String = strColumn
        If decAmount = 0 And objMem.Quantity < 0 Then strSide = OtherColumn(strColumn)

        ' The personal share of an income or expense account goes to its personal account.
        Dim decPersonal As Decimal = 0D
        Dim decPersonalQuantity As Decimal = 0D
        If objAccount IsNot Nothing AndAlso (objAccount.TypeCode = "I" Or objAccount.TypeCode = "E") AndAlso objAccount.PersonalAccountID <> String.Empty _
                AndAlso objAccount.PercentBusiness > 0 AndAlso objAccount.PercentBusiness < 100 Then
            decPersonal = utlCmn.Round(decAmount * (100 - objAccount.PercentBusiness) / 100, 2)
            decPersonalQuantity = utlCmn.Round(Math.Abs(objMem.Quantity) * (100 - objAccount.PercentBusiness) / 100, 3)
        End If

        Dim objM As clsGXTransactionDetails = NewDetail(objMem.TransactionDetailType, objMem.AccountID, objMem.Description,
                                                        Signed(decAmount - decPersonal, strSide), Math.Abs(objMem.Quantity) - decPersonalQuantity, objMem.SortOrder, "M")
        With objM
            .ContactID = objMem.ContactID
            .ScreenAmount = objMem.Amount
            .ScreenGSTAmount = decGST
            .ScreenPSTAmount = decPST
            .GSTAmount = decGST
            .PSTAmount = decPST
            If objMem.GSTUsed <> String.Empty Then .GSTUsed = objMem.GSTUsed
            If objMem.PSTUsed <> String.Empty Then
                .PSTUsed = objMem.PSTUsed
                .ScreenPSTUsed = objMem.PSTUsed
            End If
            .ScreenPSTChecked = objMem.AddPST
            If objMem.TaxCode <> String.Empty Then .TaxCode = objMem.TaxCode
            .InventoryTransactionType = objMem.InventoryTransactionType
            .AgriStabilityCommodityID = objMem.AgriStabilityCommodityID
            .CapitalAssetID = objMem.CapitalAssetID
            .CapitalAsset = objMem.CapitalAsset
            .CCASchedule101 = objMem.CCASchedule101
        End With
        mlstDetails.Add(objM)

        If decPersonal <> 0 Or decPersonalQuantity <> 0 Then
            Dim objPersonal As clsGXAccounts = objAccount.GetPersonalAccount()
            Dim strPersonalType As String = If(objPersonal IsNot Nothing AndAlso objPersonal.TypeCode = "P", "S", "D")
            mlstDetails.Add(NewDetail(strPersonalType, objAccount.PersonalAccountID, objMem.Description, Signed(decPersonal, strSide), decPersonalQuantity, objMem.SortOrder, "D"))
        End If

        If decGST <> 0 Then AddTax(dicTaxes, If(blnSale, "U", "T"), Signed(decGST, strColumn))
        If decPST <> 0 And Not blnPSTInLine Then AddTax(dicTaxes, If(blnSale, "Z", "P"), Signed(decPST, strColumn))

        If objAccount IsNot Nothing Then
            If objAccount.TypeCode = "V" Then
                ' An inventory line itself: its value change is offset on the adjustment account.
                Dim strAdjustmentID As String = GetAdjustmentAccountID(objAccount)
                If strAdjustmentID = String.Empty Then Return Decimal.MinValue
                If Not dicOffsets.ContainsKey(strAdjustmentID) Then dicOffsets.Add(strAdjustmentID, 0D)
                dicOffsets(strAdjustmentID) += Signed(decAmount, strSide)
            ElseIf objAccount.InventoryAccountID <> String.Empty AndAlso objMem.InventoryDetails IsNot Nothing Then
                If Not AddInventoryRows(objMem, objAccount, strColumn) Then Return Decimal.MinValue
            End If
        End If

        Return decLineTotal

    End Function

    Private Shared Sub AddTax(ByVal dicTaxes As Dictionary(Of String, Decimal), ByVal strTaxType As String, ByVal decDebit As Decimal)
        If Not dicTaxes.ContainsKey(strTaxType) Then dicTaxes.Add(strTaxType, 0D)
        dicTaxes(strTaxType) += decDebit
    End Sub

    ''' <summary>
    ''' The mandatory account of a tax detail type: T GST paid, U GST collected, P PST paid, Z PST
    ''' collected.
    ''' </summary>
    Private Shared Function GetTaxAccountID(ByVal strTaxType As String) As String
        With mgrGXMandatoryAccountSettings.Settings
            Select Case strTaxType
                Case "T" : Return .GSTPaidAccountID
                Case "U" : Return .GSTReceivedAccountID
                Case "P" : Return .PSTPaidAccountID
                Case Else : Return .PSTReceivedAccountID
            End Select
        End With
    End Function

    ''' <summary>
    ''' A purchase moves its cost into the linked inventory account, a sale takes the units out at
    ''' the account's average unit value; the adjustment account takes the other side.
    ''' </summary>
    Private Function AddInventoryRows(ByVal objMem As clsGXMemorizedTransactionDetails, ByVal objAccount As clsGXAccounts, ByVal strColumn As String) As Boolean

        Dim objInventory As clsGXAccounts = objAccount.GetInventoryAccount()
        If objInventory Is Nothing Then Return True
        Dim strAdjustmentID As String = GetAdjustmentAccountID(objInventory)
        If strAdjustmentID = String.Empty Then Return False

        For Each objInv As clsGXInventoryDetail In objMem.InventoryDetails.Details
            Dim decValue As Decimal
            If strColumn = "D" Then
                decValue = utlCmn.Round(Math.Abs(objInv.Amount), 2)
            Else
                decValue = utlCmn.Round(Math.Abs(objInv.Quantity) * mgrGXBalances.GetInventoryAccountBalance(objInventory.AccountID, "").AvgUnitValue, 2)
            End If
            ' A negative inventory quantity turns the move around (a purchase return).
            Dim strSide As String = If(objInv.Quantity < 0 Or objInv.Amount < 0, OtherColumn(strColumn), strColumn)
            Dim objV As clsGXTransactionDetails = NewDetail("V", objInventory.AccountID, objMem.Description, Signed(decValue, strSide), Math.Abs(objInv.Quantity), objMem.SortOrder, "D")
            objV.InventoryTransactionType = objInv.InventoryTransactionType
            objV.AgriStabilityCommodityID = objInv.AgriStabilityCommodityID
            mlstDetails.Add(objV)
            mlstDetails.Add(NewDetail("V", strAdjustmentID, objMem.Description, Signed(decValue, OtherColumn(strSide)), 0D, objMem.SortOrder, "D"))
        Next
        Return True

    End Function

    ''' <summary>
    ''' One receivable (H) or payable (Y) payment row per open charge given a new payment amount.
    ''' </summary>
    Private Function AddPayments(ByVal objMem As clsGXMemorizedTransactionDetails, ByVal strColumn As String) As Decimal

        Dim decTotal As Decimal = 0D
        Dim strAccountID As String
        If objMem.TransactionDetailType = "H" Then
            strAccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID
        Else
            strAccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID
        End If
        If objMem.Payments Is Nothing Then Return 0D

        For Each objPayment As clsGXChargesAndPayments In objMem.Payments
            If objPayment.NewPaymentAmount <> 0 Then
                ' The payment carries the sign of the open balance; a credit balance reverses it.
                Dim decAmount As Decimal = utlCmn.Round(objPayment.NewPaymentAmount * If(objPayment.Balance < 0, -1, 1), 2)
                Dim objD As clsGXTransactionDetails = NewDetail(objMem.TransactionDetailType, strAccountID, objMem.Description, Signed(decAmount, strColumn), 0D, objMem.SortOrder, "M")
                objD.ContactID = objMem.ContactID
                objD.ScreenAmount = decAmount
                objD.TransactionIDBeingPaidOff = objPayment.TransactionID
                mlstDetails.Add(objD)
                decTotal += decAmount
            End If
        Next
        Return decTotal

    End Function

    ''' <summary>
    ''' The inventory adjustment account linked to an inventory account, else the first one in the
    ''' chart of accounts. Empty, with glbError set, when there is none.
    ''' </summary>
    Private Function GetAdjustmentAccountID(ByVal objInventory As clsGXAccounts) As String
        If objInventory IsNot Nothing AndAlso objInventory.InventoryAdjustmentAccountID <> String.Empty Then Return objInventory.InventoryAdjustmentAccountID
        Dim lst As List(Of String) = mgrGXAccounts.GetInventoryAdjustmentAccountIDs()
        If lst.Count > 0 Then Return lst(0)
        glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, clsGXAccounts.menmFields.InventoryAdjustmentAccountID, "InventoryAdjustmentAccountID", "", "")
        Return String.Empty
    End Function

#End Region

#Region " Opening balances "

    ''' <summary>
    ''' Posts the change from the stored opening balances of the startup fiscal year to the ones
    ''' given (keyed by AccountID) as one type O transaction. With blnPostToOffset the net change
    ''' goes to strOffsetAccountID; otherwise the changes must balance by themselves, which
    ''' clsGXTransactions checks on insert. A mid-year start is dated on the startup date, else on
    ''' the first day of the startup fiscal year.
    ''' </summary>
    Public Function ProcessOpeningBalances(ByVal dicBalances As Dictionary(Of String, clsGXAccountBalance), ByVal strOffsetAccountID As String,
                                           ByVal blnIsMidYear As Boolean, ByVal blnPostToOffset As Boolean) As Boolean

        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetStartupFiscalYear()
        Dim dtmDate As Date
        If blnIsMidYear Then
            dtmDate = mgrGXBusinessInformation.Settings.StartupDate
        Else
            dtmDate = objFiscalYear.FiscalYearBegin
        End If
        Dim strDescription As String = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TransactionType, "O")

        mobjHeader = mgrGXTransactions.GetStandardHeader("SY", "O", dtmDate, String.Empty, strDescription, String.Empty, String.Empty)
        mobjHeader.IsOpeningBalance = True
        mlstDetails = New List(Of clsGXTransactionDetails)

        Dim dicStored As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetOpeningBalances(objFiscalYear)
        Dim decNet As Decimal = 0D
        Dim intGroup As Integer = 1

        For Each objNew As clsGXAccountBalance In dicBalances.Values
            Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAccount(objNew.AccountID)
            If objAccount Is Nothing Then Continue For
            Dim decBalance As Decimal = objNew.Balance
            Dim decQuantity As Decimal = objNew.Quantity
            If dicStored.ContainsKey(objNew.AccountID) Then
                decBalance -= dicStored(objNew.AccountID).Balance
                decQuantity -= dicStored(objNew.AccountID).Quantity
            End If
            If decBalance = 0 And decQuantity = 0 Then Continue For

            ' Balances are in the account's own direction; quantities share the row's column,
            ' so a quantity change against the value change gets a row of its own.
            Dim strColumn As String = objAccount.DefaultColumn
            Dim decDebit As Decimal = Signed(decBalance, strColumn)
            If decBalance = 0 Or Math.Sign(decBalance) = Math.Sign(decQuantity) Or decQuantity = 0 Then
                Dim strSide As String = If(decBalance < 0 Or (decBalance = 0 And decQuantity < 0), OtherColumn(strColumn), strColumn)
                mlstDetails.Add(NewOpeningRow(objAccount, strDescription, decBalance, Math.Abs(decQuantity), strSide, intGroup))
            Else
                mlstDetails.Add(NewOpeningRow(objAccount, strDescription, decBalance, 0D, If(decBalance < 0, OtherColumn(strColumn), strColumn), intGroup))
                mlstDetails.Add(NewOpeningRow(objAccount, strDescription, 0D, Math.Abs(decQuantity), If(decQuantity < 0, OtherColumn(strColumn), strColumn), intGroup))
            End If
            decNet += decDebit
            intGroup += 1
        Next

        If blnPostToOffset And decNet <> 0 Then
            If strOffsetAccountID = String.Empty Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, clsGXTransactionDetails.menmFields.AccountID, "AccountID", "", "")
                Return False
            End If
            mlstDetails.Add(NewDetail("O", strOffsetAccountID, strDescription, -decNet, 0D, intGroup, "M"))
        End If

        Return True

    End Function

    Private Function NewOpeningRow(ByVal objAccount As clsGXAccounts, ByVal strDescription As String, ByVal decBalance As Decimal,
                                   ByVal decQuantity As Decimal, ByVal strSide As String, ByVal intGroup As Integer) As clsGXTransactionDetails
        Dim obj As clsGXTransactionDetails = NewDetail("O", objAccount.AccountID, strDescription, 0D, decQuantity, intGroup, "M")
        obj.SetAmountAndColumn(Math.Abs(decBalance), strSide)
        Return obj
    End Function

#End Region

#Region " Payroll "

    ''' <summary>
    ''' A paycheque (type E): the net pay out of the bank, earnings and benefits to their expense
    ''' accounts, advances and their repayment on the advances account, deductions (with the
    ''' employer's share, charged to its expense account) to their liability accounts, and vacation
    ''' pay retained or paid through the vacation pay liability.
    ''' </summary>
    Public Function ProcessPayCheque(ByVal strBankAccountID As String, ByVal objPayCheque As clsGXPayCheques,
                                     ByVal lstPayChequeDetails As IEnumerable(Of clsGXPayChequeDetails)) As Boolean

        Dim objEmployee As clsGXEmployees = objPayCheque.GetEmployee()
        Dim objSettings As clsGXPayrollSettings = mgrGXPayrollSettings.Settings()
        Dim strName As String = If(objEmployee Is Nothing, String.Empty, objEmployee.GetFullName())

        mobjHeader = mgrGXTransactions.GetStandardHeader("PR", "E", objPayCheque.ChequeDate, objPayCheque.ChequeNumber, utlCmn.TrimString(strName, 50), String.Empty, String.Empty)
        mobjHeader.NameAndAddress = strName
        mobjHeader.Memo = objPayCheque.Memo
        mlstDetails = New List(Of clsGXTransactionDetails)

        Dim decNet As Decimal = 0D
        Dim intGroup As Integer = 1

        For Each objPCD As clsGXPayChequeDetails In lstPayChequeDetails
            Select Case objPCD.DetailType
                Case "P"
                    Dim objPayType As clsGXPayTypes = objPCD.GetPayType()
                    AddPayrollRow(objPayType.ExpenseAccountID, objPayType.Description, objPCD.Amount, "E", intGroup)
                    decNet += objPCD.Amount
                Case "B"
                    If Not objPCD.NonCashBenefit Then
                        Dim objBenefit As clsGXBenefits = objPCD.GetBenefit()
                        AddPayrollRow(objBenefit.ExpenseAccountID, objBenefit.Description, objPCD.Amount, "E", intGroup)
                        decNet += objPCD.Amount
                    End If
                Case "A"
                    AddPayrollRow(objSettings.AdvancesAccountID, strName, objPCD.Amount, "E", intGroup)
                    decNet += objPCD.Amount
                Case "R"
                    AddPayrollRow(objSettings.AdvancesAccountID, strName, -objPCD.Amount, "E", intGroup)
                    decNet -= objPCD.Amount
                Case "V"
                    AddPayrollRow(objSettings.VacationPayLiabilityAccountID, strName, objPCD.Amount, "E", intGroup)
                    decNet += objPCD.Amount
                Case "W"
                    If objEmployee IsNot Nothing Then AddPayrollRow(objEmployee.VacationPayExpenseAccountID, strName, objPCD.Amount, "E", intGroup)
                    AddPayrollRow(objSettings.VacationPayLiabilityAccountID, strName, -objPCD.Amount, "E", intGroup)
                Case "D"
                    Dim objDeduction As clsGXDeductions = objPCD.GetDeduction()
                    Dim strCreditID As String = objDeduction.LiabilityAccountID
                    If strCreditID = String.Empty Then strCreditID = objDeduction.IncomeAccountID
                    AddPayrollRow(strCreditID, objDeduction.Description, -objPCD.Amount, "E", intGroup)
                    decNet -= objPCD.Amount
                    If objPCD.EmployerDeductionAmount <> 0 Then
                        AddPayrollRow(objDeduction.EmployerShareExpenseAccountID, objDeduction.Description, objPCD.EmployerDeductionAmount, "E", intGroup)
                        AddPayrollRow(strCreditID, objDeduction.Description, -objPCD.EmployerDeductionAmount, "E", intGroup)
                    End If
            End Select
            intGroup += 1
        Next

        mobjHeader.Amount = utlCmn.Round(decNet, 2)
        mlstDetails.Insert(0, NewDetail("B", strBankAccountID, mobjHeader.Description, -mobjHeader.Amount, 0D, 0, "H"))
        Return True

    End Function

    ''' <summary>
    ''' A payroll remittance owed to the contact (type P, remittance P): the deductions of the
    ''' remitted cheque lines, employee and employer shares, come off their liability accounts; for a
    ''' Quebec remittance each cheque keeps its health services fund (what its remittance payment
    ''' adds to its deductions, at the remittance's rate), and the fund is posted as their sum.
    ''' </summary>
    Public Function ProcessPayrollRemittance(ByVal objRemit As clsGXPayrollRemittances, ByVal lstPayCheques As IEnumerable(Of clsGXPayCheques),
                                             ByVal lstPayChequeDetails As IEnumerable(Of clsGXPayChequeDetails), ByVal objContact As clsGXContacts,
                                             ByVal decTotal As Decimal, ByVal strInternalNotes As String) As Boolean

        StartRemittance(objRemit, objContact, strInternalNotes)

        Dim decPosted As Decimal = 0D
        Dim dicLiabilities As New Dictionary(Of String, Decimal)
        For Each objPCD As clsGXPayChequeDetails In lstPayChequeDetails
            If objPCD.DetailType = "D" Then
                Dim objDeduction As clsGXDeductions = objPCD.GetDeduction()
                Dim strAccountID As String = objDeduction.LiabilityAccountID
                If strAccountID = String.Empty Then strAccountID = objDeduction.IncomeAccountID
                If Not dicLiabilities.ContainsKey(strAccountID) Then dicLiabilities.Add(strAccountID, 0D)
                dicLiabilities(strAccountID) += objPCD.Amount + objPCD.EmployerDeductionAmount
            End If
        Next

        Dim intGroup As Integer = 1
        For Each kvp As KeyValuePair(Of String, Decimal) In dicLiabilities
            If kvp.Value <> 0 Then
                AddPayrollRow(kvp.Key, mobjHeader.Description, kvp.Value, "P", intGroup)
                decPosted += kvp.Value
                intGroup += 1
            End If
        Next

        If objRemit.RemittanceType = mgrGXStatic.genmPayrollRemittanceType.Quebec Then
            Dim decHSF As Decimal = 0D
            For Each objPC As clsGXPayChequeWithRemittance In lstPayCheques
                objPC.HSFRate = objRemit.HSFRate
                objPC.HSFAmount = objPC.Payment - objPC.EmployeeAmount - objPC.EmployerAmount
                decHSF += objPC.HSFAmount
            Next
            AddPayrollRow(mgrGXPayrollSettings.Settings().HSFAccountID, mobjHeader.Description, decHSF, "P", intGroup)
            decPosted += decHSF
        End If

        Return FinishRemittance(decPosted, objContact)

    End Function

    ''' <summary>
    ''' A workers' compensation remittance owed to the contact: the premiums of the cheques go to the
    ''' WCB account.
    ''' </summary>
    Public Function ProcessPayrollRemittanceWCB(ByVal objRemit As clsGXPayrollRemittances, ByVal lstPayCheques As IEnumerable(Of clsGXPayCheques),
                                                ByVal objContact As clsGXContacts, ByVal decTotal As Decimal, ByVal strInternalNotes As String) As Boolean

        StartRemittance(objRemit, objContact, strInternalNotes)
        If decTotal <> 0 Then AddPayrollRow(mgrGXPayrollSettings.Settings().WCBAccountID, mobjHeader.Description, decTotal, "P", 1)
        Return FinishRemittance(decTotal, objContact)

    End Function

    Private Sub StartRemittance(ByVal objRemit As clsGXPayrollRemittances, ByVal objContact As clsGXContacts, ByVal strInternalNotes As String)
        Dim strDescription As String = utlCmn.TrimString(mgrGXStatic.StText(mgrGXStatic.genmSStatic.RemittanceType, "P") & " " & objContact.ListName, 50)
        mobjHeader = mgrGXTransactions.GetStandardHeader("RP", "P", objRemit.StopDate, CStr(objRemit.PayrollRemittanceNumber), strDescription, strInternalNotes, String.Empty)
        mobjHeader.RemittanceType = "P"
        mobjHeader.IsCharge = True
        mlstDetails = New List(Of clsGXTransactionDetails)
    End Sub

    Private Function FinishRemittance(ByVal decTotal As Decimal, ByVal objContact As clsGXContacts) As Boolean
        mobjHeader.Amount = utlCmn.Round(decTotal, 2)
        Dim objH As clsGXTransactionDetails = NewDetail("X", mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID, mobjHeader.Description, -mobjHeader.Amount, 0D, 0, "H")
        objH.ContactID = objContact.ContactID
        mlstDetails.Insert(0, objH)
        Return True
    End Function

    ''' <summary>
    ''' A main row on a payroll account, debit when positive; the detail type is the one of the
    ''' transaction type that fits the account's type.
    ''' </summary>
    Private Sub AddPayrollRow(ByVal strAccountID As String, ByVal strDescription As String, ByVal decDebit As Decimal,
                              ByVal strTransactionType As String, ByVal intGroup As Integer)
        If decDebit = 0 Then Return
        Dim strColumn As String = If(decDebit > 0, "D", "C")
        mlstDetails.Add(NewDetail(GetDetailTypeForAccount(strAccountID, strTransactionType, strColumn), strAccountID, strDescription, decDebit, 0D, intGroup, "M"))
    End Sub

#End Region

#Region " Tax remittance "

    ''' <summary>
    ''' A GST or PST return: the tax collected comes off the received account and the tax paid off
    ''' the paid account. A net amount owing is a payable to the contact, a refund a receivable.
    ''' </summary>
    Public Function ProcessTaxRemittance(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType, ByVal intRemitNumber As Integer, ByVal dtmEndDate As Date,
                                         ByVal decPaid As Decimal, ByVal decCollected As Decimal, ByVal decNet As Decimal,
                                         ByVal strContactID As String, ByVal strInternalNotes As String) As Boolean

        Dim strRemittanceType As String
        Dim strPaidID As String
        Dim strReceivedID As String
        If intTaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
            strRemittanceType = "G"
            strPaidID = mgrGXMandatoryAccountSettings.Settings.GSTPaidAccountID
            strReceivedID = mgrGXMandatoryAccountSettings.Settings.GSTReceivedAccountID
        Else
            strRemittanceType = "S"
            strPaidID = mgrGXMandatoryAccountSettings.Settings.PSTPaidAccountID
            strReceivedID = mgrGXMandatoryAccountSettings.Settings.PSTReceivedAccountID
        End If

        ' Owing: a payable charge (header credit); refund: a receivable charge (header debit).
        Dim strType As String = If(decNet < 0, "R", "P")
        Dim strDescription As String = utlCmn.TrimString(mgrGXStatic.StText(mgrGXStatic.genmSStatic.RemittanceType, strRemittanceType) & " " & CStr(intRemitNumber), 50)

        mobjHeader = mgrGXTransactions.GetStandardHeader("SY", strType, dtmEndDate, CStr(intRemitNumber), strDescription, strInternalNotes, String.Empty)
        mobjHeader.RemittanceType = strRemittanceType
        mobjHeader.IsCharge = True
        mobjHeader.Amount = utlCmn.Round(Math.Abs(decNet), 2)
        mlstDetails = New List(Of clsGXTransactionDetails)

        If decCollected <> 0 Then
            mlstDetails.Add(NewDetail(GetDetailTypeForAccount(strReceivedID, strType, If(decCollected > 0, "D", "C")), strReceivedID, strDescription, utlCmn.Round(decCollected, 2), 0D, 1, "M"))
        End If
        If decPaid <> 0 Then
            mlstDetails.Add(NewDetail(GetDetailTypeForAccount(strPaidID, strType, If(decPaid > 0, "C", "D")), strPaidID, strDescription, -utlCmn.Round(decPaid, 2), 0D, 2, "M"))
        End If

        Dim strHeaderAccountID As String
        If strType = "P" Then
            strHeaderAccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID
        Else
            strHeaderAccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID
        End If
        Dim objH As clsGXTransactionDetails = NewDetail(mgrGXStatic.StTransactionType(strType).HeaderDetailType, strHeaderAccountID, strDescription,
                                                        -utlCmn.Round(decCollected, 2) + utlCmn.Round(decPaid, 2), 0D, 0, "H")
        objH.ContactID = strContactID
        mlstDetails.Insert(0, objH)

        Return True

    End Function

#End Region

#Region " Rows "

    ''' <summary>
    ''' A detail row; decDebit is the amount signed debit-positive, stored as a positive amount on
    ''' its column.
    ''' </summary>
    Private Function NewDetail(ByVal strDetailType As String, ByVal strAccountID As String, ByVal strDescription As String,
                               ByVal decDebit As Decimal, ByVal decQuantity As Decimal, ByVal intGroup As Integer, ByVal strRowType As String) As clsGXTransactionDetails
        Dim obj As New clsGXTransactionDetails
        obj.TransactionDetailType = strDetailType
        obj.AccountID = strAccountID
        obj.Description = strDescription
        obj.SetAmountAndColumn(utlCmn.Round(decDebit, 2), "D")
        obj.Quantity = decQuantity
        obj.DetailRowGroup = intGroup
        obj.DetailRowType = strRowType
        Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAccount(strAccountID)
        If objAccount IsNot Nothing Then obj.QuantityLabel = objAccount.QuantityLabel
        obj.ScreenAmount = utlCmn.Round(Math.Abs(decDebit), 2)
        Return obj
    End Function

    ''' <summary>
    ''' The detail type of the transaction type whose account type fits the account, the one whose
    ''' usual column is strColumn first.
    ''' </summary>
    Private Shared Function GetDetailTypeForAccount(ByVal strAccountID As String, ByVal strTransactionType As String, ByVal strColumn As String) As String
        Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAccount(strAccountID)
        Dim strValid As String = mgrGXStatic.StTransactionType(strTransactionType).ValidDetailTypes
        Dim strFound As String = String.Empty
        If objAccount IsNot Nothing Then
            For Each chrType As Char In strValid
                Dim objTDT As clsGXTransactionDetailType = mgrGXStatic.StTransactionDetailType(CStr(chrType))
                If objTDT.AccountType = objAccount.TypeCode Then
                    If objTDT.DefaultColumn = strColumn Then Return objTDT.ID
                    If strFound = String.Empty Then strFound = objTDT.ID
                End If
            Next
        End If
        ' With no fit the first valid type is used, and the row's validation names the account.
        If strFound = String.Empty Then strFound = strValid.Substring(0, 1)
        Return strFound
    End Function

    Private Shared Function Signed(ByVal decAmount As Decimal, ByVal strColumn As String) As Decimal
        If strColumn = "C" Then Return -decAmount
        Return decAmount
    End Function

    Private Shared Function OtherColumn(ByVal strColumn As String) As String
        If strColumn = "C" Then Return "D"
        Return "C"
    End Function

#End Region

End Class
