''' <summary>
''' What the program keeps about each Field Manager PRO file it imports from (records already
''' imported, the account chosen for each crop, the sale maps), and the sale transaction built from
''' a Field Manager PRO sale through its map.
''' </summary>
Friend Class mgrGXFMPROImport

#Region " Import Records and Account Settings "

    ''' <summary>
    ''' The records imported from one file, keyed "database id,record type,row id" as each record's
    ''' LogKey gives it.
    ''' </summary>
    Public Shared Function GetRecordsDictionaryByDatabaseId(ByVal strDatabaseId As String) As Dictionary(Of String, clsGXFMPROImportRecords)
        Dim dic As New Dictionary(Of String, clsGXFMPROImportRecords)
        For Each obj As clsGXFMPROImportRecords In prvGXFMPROImportRecords.GetListAll()
            If obj.FMPRODatabaseID = strDatabaseId Then dic(obj.GetListKey) = obj
        Next
        Return dic
    End Function

    ''' <summary>
    ''' The accounts chosen for one file's crops, keyed "database id,crop id,record type".
    ''' </summary>
    Public Shared Function GetAccountSettingsDictionaryByDatabaseId(ByVal strDatabaseId As String) As Dictionary(Of String, clsGXFMPROImportAccountSettings)
        Dim dic As New Dictionary(Of String, clsGXFMPROImportAccountSettings)
        For Each obj As clsGXFMPROImportAccountSettings In prvGXFMPROImportAccountSettings.GetListAll()
            If obj.FMPRODatabaseID = strDatabaseId Then dic(obj.GetListKey) = obj
        Next
        Return dic
    End Function

    ''' <summary>
    ''' Remembers the account used for a crop and record type, replacing the one chosen before.
    ''' </summary>
    Public Shared Function InsertAccountSettings(ByVal obj As clsGXFMPROImportAccountSettings) As Boolean
        Try
            If prvGXFMPROImportAccountSettings.Exists(obj.FMPRODatabaseID, obj.FMPROCropID, obj.AnalystRecordType) Then
                If Not obj.IsValidForUpdate() Then Return False
                prvGXFMPROImportAccountSettings.Update(obj)
            Else
                If Not obj.IsValidForInsert() Then Return False
                prvGXFMPROImportAccountSettings.Insert(obj)
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region " Sale Maps "

    ''' <summary>
    ''' The map saved for a crop of a file, or Nothing.
    ''' </summary>
    Public Shared Function GetSaleMap(ByVal strDatabaseID As String, ByVal strCropID As String) As clsGXFMPROImportSaleSettings
        Return prvGXFMPROImportSaleSettings.GetByKey(strDatabaseID, strCropID)
    End Function

    Public Shared Function GetSalesListByDatabaseId(ByVal strDatabaseID As String) As List(Of clsGXFMPROImportSaleSettings)
        Return prvGXFMPROImportSaleSettings.GetListAll().FindAll(Function(x) x.FMPRODatabaseID = strDatabaseID)
    End Function

    ''' <summary>
    ''' A map must name the crop's income account, a customer for a receivable charge, and an
    ''' account for every deduction, rebate and price adjustment the sale carries (a deduction or
    ''' rebate the file leaves unnamed has no account and goes to the crop's income). Then the map's
    ''' own rules apply. intErrNumber is the message of the first rule broken.
    ''' </summary>
    Public Shared Function IsSaleMapValid(ByVal objMap As clsGXFMPROImportSaleSettings, ByVal objSale As clsFMProSales, ByVal objPreferences As clsFMProPreferences, ByRef intErrNumber As Integer) As Boolean
        intErrNumber = 0

        If objMap.AccountID = String.Empty Then
            intErrNumber = utlMsgBase.FMPro.ErRequiredCropAccount
            Return False
        End If

        If objMap.TransactionType = genmDocumentTypeFMPRO.ReceivableCharge And objMap.ContactID = String.Empty Then
            intErrNumber = utlMsgBase.FMPro.ErRequiredCustomer
            Return False
        End If

        For Each objLine As clsSaleLine In GetSaleLines(objMap, objSale, objPreferences)
            If objLine.IsNamed And objLine.Price <> 0 And objLine.AccountID = String.Empty Then
                intErrNumber = objLine.ErrRequired
                Return False
            End If
        Next

        glbError.ClearError()
        If Not objMap.IsValidForInsertUpdateGen() Then
            intErrNumber = glbError.ErrorCode
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Saves the map of a file's crop: the one row for that file and crop is replaced.
    ''' </summary>
    Public Shared Function InsertUpdateSaleMap(ByVal objMap As clsGXFMPROImportSaleSettings) As Boolean
        Try
            If prvGXFMPROImportSaleSettings.Exists(objMap.FMPRODatabaseID, objMap.FMPROCropID) Then
                If Not objMap.IsValidForUpdate() Then Return False
                prvGXFMPROImportSaleSettings.Update(objMap)
            Else
                If Not objMap.IsValidForInsert() Then Return False
                prvGXFMPROImportSaleSettings.Insert(objMap)
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region " Sale Transaction "

    ''' <summary>
    ''' One priced part of a sale: the price per unit, the account it goes to, its line type and
    ''' name.
    ''' </summary>
    Private Class clsSaleLine
        Public Price As Decimal
        Public AccountID As String
        Public DetailType As String
        Public Description As String
        Public IsNamed As Boolean
        Public ErrRequired As Integer

        Public Sub New(ByVal decPrice As Decimal, ByVal strAccountID As String, ByVal strDetailType As String, ByVal strDescription As String, ByVal intErrRequired As Integer)
            Price = decPrice
            AccountID = If(strAccountID, String.Empty)
            DetailType = strDetailType
            Description = If(strDescription, String.Empty)
            IsNamed = Description <> String.Empty
            ErrRequired = intErrRequired
        End Sub
    End Class

    ''' <summary>
    ''' The deductions (expense), rebates and price adjustment (income) of a sale, in that order.
    ''' </summary>
    Private Shared Function GetSaleLines(ByVal objMap As clsGXFMPROImportSaleSettings, ByVal objSale As clsFMProSales, ByVal objPreferences As clsFMProPreferences) As List(Of clsSaleLine)
        Dim intDeduction As Integer = utlMsgBase.FMPro.ErRequiredDeductionAccount
        Dim intRebate As Integer = utlMsgBase.FMPro.ErRequiredRebateAccount
        Dim lst As New List(Of clsSaleLine)
        lst.Add(New clsSaleLine(objSale.Deduction1Price, objMap.SaleDeduction1AccountID, "E", objPreferences.SaleDeduction1, intDeduction))
        lst.Add(New clsSaleLine(objSale.Deduction2Price, objMap.SaleDeduction2AccountID, "E", objPreferences.SaleDeduction2, intDeduction))
        lst.Add(New clsSaleLine(objSale.Deduction3Price, objMap.SaleDeduction3AccountID, "E", objPreferences.SaleDeduction3, intDeduction))
        lst.Add(New clsSaleLine(objSale.Deduction4Price, objMap.SaleDeduction4AccountID, "E", objPreferences.SaleDeduction4, intDeduction))
        lst.Add(New clsSaleLine(objSale.Deduction5Price, objMap.SaleDeduction5AccountID, "E", objPreferences.SaleDeduction5, intDeduction))
        lst.Add(New clsSaleLine(objSale.Deduction6Price, objMap.SaleDeduction6AccountID, "E", objPreferences.SaleDeduction6, intDeduction))
        lst.Add(New clsSaleLine(objSale.Rebate1Price, objMap.SaleRebate1AccountID, "I", objPreferences.SaleRebate1, intRebate))
        lst.Add(New clsSaleLine(objSale.Rebate2Price, objMap.SaleRebate2AccountID, "I", objPreferences.SaleRebate2, intRebate))
        ' The price adjustment has no name in the file, so it always needs its account.
        Dim objAdjustment As New clsSaleLine(objSale.AdjustmentPrice, objMap.InventoryAdjustmentAccountID, "I", utlMsg.GetString(utlMsgBase.FMPro.DescriptionAdjustment, "", "", ""), utlMsgBase.FMPro.ErRequiredAdjustmentAccount)
        objAdjustment.IsNamed = True
        lst.Add(objAdjustment)
        Return lst
    End Function

    ''' <summary>
    ''' The sale as a transaction for the transaction or point-of-sale form: the crop's income at
    ''' the initial price for the net amount sold (decAmount, in the account's units, is the
    ''' quantity), then a line for each deduction, rebate and price adjustment on its mapped
    ''' account. A part with no account stays in the crop's income line, so the total is always the
    ''' net amount at the final price.
    ''' </summary>
    Public Shared Function CreateSale(ByVal objSale As clsFMProSales, ByVal decAmount As Decimal, ByVal objCrop As clsFMProCrops,
                                      ByVal objMap As clsGXFMPROImportSaleSettings, ByVal objPreferences As clsFMProPreferences) As mgrGXTransactionPack
        Dim objPack As New mgrGXTransactionPack
        Dim objHeader As New clsGXMemorizedTransactions
        Dim dicDetails As New Dictionary(Of Integer, clsGXMemorizedTransactionDetails)
        Dim objBusINFO As clsGXBusinessInformation = mgrGXBusinessInformation.Settings
        Dim decNetAmount As Decimal = objSale.NetAmount()
        Dim decIncomePrice As Decimal = objSale.InitialPrice
        Dim decTotal As Decimal = 0D
        Dim strDescription As String = objCrop.ListLabel

        Dim lstLines As New List(Of clsSaleLine)
        For Each objLine As clsSaleLine In GetSaleLines(objMap, objSale, objPreferences)
            If objLine.Price <> 0 Then
                If objLine.AccountID = String.Empty Then
                    decIncomePrice += If(objLine.DetailType = "E", -objLine.Price, objLine.Price)
                Else
                    lstLines.Add(objLine)
                End If
            End If
        Next

        ' The crop's income line comes first.
        Dim decIncome As Decimal = utlCmn.Round(decNetAmount * decIncomePrice)
        AddSaleDetail(dicDetails, objMap.AccountID, "I", strDescription, decAmount, decIncome)
        decTotal += decIncome

        For Each objLine As clsSaleLine In lstLines
            Dim decLine As Decimal = utlCmn.Round(decNetAmount * objLine.Price)
            AddSaleDetail(dicDetails, objLine.AccountID, objLine.DetailType, objLine.Description, 0D, decLine)
            decTotal += If(objLine.DetailType = "E", -decLine, decLine)
        Next

        With objHeader
            .TransactionDate = objSale.DateCreated
            .Description = strDescription
            .Amount = decTotal
            .IsOpeningBalance = False
            .PrintChecked = False
            .GSTRate = objBusINFO.GSTRate
            .PSTBasis = objBusINFO.PSTBasis
            .PSTDetail = objBusINFO.PSTDetail
            .PSTRate = objBusINFO.PSTRate
            .InternalNotes = objSale.Notes
            Select Case objMap.TransactionType
                Case genmDocumentTypeFMPRO.ReceivableCharge
                    ' A charge is an invoice to the mapped customer.
                    .TransactionType = genmDocumentTypeFMPRO.ReceivableCharge
                    .ContactID = objMap.ContactID
                    .IsCharge = True
                    .Reference = CStr(mgrGXPreferences.Settings.NextInvoiceNumber)
                    .ScreenEnteredWith = "EN"
                Case genmDocumentTypeFMPRO.PointOfSale
                    ' Paid at the point of sale into the bank account of the preferences.
                    .TransactionType = genmDocumentTypeFMPRO.Deposit
                    .PSAContactID = objMap.ContactID
                    .IsCash = True
                    .Reference = CStr(mgrGXPreferences.Settings.NextInvoiceNumber)
                    .ScreenEnteredWith = "PS"
                Case Else
                    ' A deposit of the settlement cheque into the chequing account; the sale's
                    ' document (the ticket) is its reference.
                    .TransactionType = genmDocumentTypeFMPRO.Deposit
                    .BankAccountID = mgrGXPreferences.Settings.ChequingAccountID
                    .PSAContactID = objMap.ContactID
                    .Reference = Left(objSale.Document, clsGXTransactions.mcintReferenceMaxLength)
                    .ScreenEnteredWith = "EN"
            End Select
        End With

        objPack.LoadPrefilled(objHeader, dicDetails)
        Return objPack
    End Function

    Private Shared Sub AddSaleDetail(ByVal dicDetails As Dictionary(Of Integer, clsGXMemorizedTransactionDetails), ByVal strAccountID As String, ByVal strDetailType As String,
                                     ByVal strDescription As String, ByVal decQuantity As Decimal, ByVal decAmount As Decimal)
        Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAccount(strAccountID)
        Dim objDetail As New clsGXMemorizedTransactionDetails
        With objDetail
            ' SortOrder is also the dictionary key, so lines keep the order they were added in.
            .SortOrder = dicDetails.Count + 1
            .AccountID = strAccountID
            .TransactionDetailType = strDetailType
            .Description = strDescription
            .Quantity = decQuantity
            .Amount = decAmount
            ' Crop sales carry no sales tax.
            .TaxCode = "N"
            If objAccount IsNot Nothing Then
                .GSTUsed = objAccount.GSTUsed
                .PSTUsed = objAccount.PSTUsed
            End If
        End With
        dicDetails.Add(objDetail.SortOrder, objDetail)
    End Sub

#End Region

End Class
