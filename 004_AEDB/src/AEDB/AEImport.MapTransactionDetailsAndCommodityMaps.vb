' Converts rows read from the old bookkeeping file into the new data objects for transaction
' details, memorized transactions and their details, and old bank-reconciliation rows. Old numeric
' keys are resolved through the class's map dictionaries, which earlier import steps must already
' have filled. MapTransactionDetails is the main path: it normalises signs, columns and flags,
' then calls the tax-remittance, capital-asset and commodity helpers. Those helpers insert new
' records once and cache their IDs so later rows reuse them. Lookups written with Item raise
' KeyNotFoundException when an old key has no entry.
Imports System.Text
Imports System.Runtime.InteropServices

Namespace AEDB
Partial Public Class AEImport


#Region " MapTransactionDetails "

    ''' <summary>
    ''' Builds one new detail from an old detail row. The ByRef flag is only ever set to True here
    ''' and never cleared, so the caller must reset it before each call.
    ''' </summary>
    Private Function MapTransactionDetails(ByVal objOld As iclsTransactionsDetails, _
                                           ByRef blnReverse As Boolean) As clsGXTransactionDetails

        Dim objNew As New clsGXTransactionDetails
        Dim objTransactions As iclsTransactions
        Dim objAccounts As iclsAccounts
        ' Static locals keep their values between calls on this instance. Row order and the
        ' merged-row dictionary therefore assume that all details of one TransactionNo arrive
        ' consecutively; switching transactions resets both.
        Static intDetailRowOrder As Integer = -1
        Static intCurrOldTransactionNo As Integer = -1
        Static dicMergedTransactions As Dictionary(Of String, Integer)
        Dim strOld As String

        ' Example: details arriving for transactions 7, 7, 8 get row orders 1, 2, 1.
        If intCurrOldTransactionNo = objOld.TransactionNo Then
            intDetailRowOrder += 1
        Else
            intCurrOldTransactionNo = objOld.TransactionNo
            intDetailRowOrder = 1
            dicMergedTransactions = New Dictionary(Of String, Integer)
        End If

        ' The parent transaction must already be in mdctTransactionsMap, which earlier steps must
        ' have filled.
        objNew.TransactionID = mdctTransactionsMap.Item(objOld.TransactionNo)
        objNew.TransactionDetailType = objOld.Type

        objOld.Description = objOld.Description.Trim
        If objOld.Description = String.Empty Then
            ' Blank or all-space descriptions get a bracketed message-text placeholder, the same
            ' rule the other mappers here use.
            objNew.Description = "<" & utlMsg.GetString(3663, "", "", "") & ">"
        Else
            objNew.Description = objOld.Description
        End If

        ' Non-negative quantities pass through unchanged. A negative quantity on a row that is not
        ' an opening balance keeps its magnitude, so -5 becomes 5.
        If objOld.Quantity < 0 Then

            ' For opening-balance rows, a parent transaction of type P or R that is itself flagged
            ' as opening balance gets quantity 0. Otherwise the magnitude is kept only when the
            ' account's TypeCode is A or V, and the quantity is 0 for any other account.
            If objOld.OpenBal = "Y" Then
                objTransactions = New iclsTransactions
                objTransactions = iprvTransactions.GetByKey(objOld.TransactionNo)

                If (objTransactions.Type = "P" Or objTransactions.Type = "R") And objTransactions.OpenBal = "Y" Then
                    objNew.Quantity = 0
                Else
                    objAccounts = New iclsAccounts
                    objAccounts = iprvAccounts.GetByKey(objOld.AcctNo)

                    If objAccounts.TypeCode = "A" OrElse objAccounts.TypeCode = "V" Then
                        objNew.Quantity = Math.Abs(objOld.Quantity)
                    Else
                        objNew.Quantity = 0
                    End If
                End If
            Else
                objNew.Quantity = Math.Abs(objOld.Quantity)
            End If

        Else
            objNew.Quantity = objOld.Quantity
        End If

        objNew.QuantityLabel = objOld.QuantityLabel

        ' A negative amount is stored as a positive amount on the opposite side. Example: Amount
        ' -120 in column "c" becomes Amount 120 in column "D"; any column other than C becomes
        ' "C".
        If objOld.Amount < 0 Then

            If objOld.Column.ToUpperInvariant = "C" Then
                objNew.Column = "D"
            Else
                objNew.Column = "C"
            End If

        End If

        objNew.Amount = Math.Abs(objOld.Amount)
        objNew.ScreenAmount = objOld.ScreenAmount
        objNew.GSTAmount = objOld.GSTAmount
        objNew.ScreenGSTAmount = objOld.ScreenGSTAmount
        objNew.PSTAmount = objOld.PSTAmount
        objNew.ScreenPSTAmount = objOld.ScreenPSTAmount

        ' G and H rows post to the receivable account and X and Y rows to the payable account,
        ' each with the contact mapped from AcctNo. Any other type maps AcctNo as a ledger
        ' account.
        Select Case objOld.Type

            Case "G"

                objNew.ContactID = mdctContactsMap.Item(objOld.AcctNo)
                objNew.AccountID = mstrAccountsReceivableGUID

            Case "X"

                objNew.ContactID = mdctContactsMap.Item(objOld.AcctNo)
                objNew.AccountID = mstrAccountsPayableGUID

            Case "Y"

                objNew.ContactID = mdctContactsMap.Item(objOld.AcctNo)
                objNew.AccountID = mstrAccountsPayableGUID

            Case "H"

                objNew.ContactID = mdctContactsMap.Item(objOld.AcctNo)
                objNew.AccountID = mstrAccountsReceivableGUID

            Case Else

                objNew.AccountID = mdctAccountMap.Item(objOld.AcctNo)

        End Select

        ' Empty tax-used flags default to "N"; any non-empty value is copied as is.
        If objOld.PSTUsed = String.Empty Then
            objNew.PSTUsed = "N"
        Else
            objNew.PSTUsed = objOld.PSTUsed
        End If

        If objOld.ScreenPSTUsed = String.Empty Then
            objNew.ScreenPSTUsed = "N"
        Else
            objNew.ScreenPSTUsed = objOld.ScreenPSTUsed
        End If
        objNew.ScreenPSTChecked = ConvertStringToBoolean(objOld.ScreenPSTChecked)

        If objOld.GSTUsed = String.Empty Then
            objNew.GSTUsed = "N"
        Else
            objNew.GSTUsed = objOld.GSTUsed
        End If

        objNew.TaxCode = objOld.ScreenTaxCode
        objNew.DetailRowOrder = intDetailRowOrder

        ' Within one transaction, the first merged ("M") row for a given DetailNo,DetailGroup pair
        ' is recorded. Later rows with the same pair are downgraded to "D" on objOld before
        ' DetailRowType is taken from it below. Example: two M rows with DetailNo 3 and group 1
        ' give M, then D.
        If objOld.DetailType = "M" Then
            strOld = objOld.DetailNo & "," & objOld.DetailGroup
            If dicMergedTransactions.ContainsKey(strOld) Then
                objOld.DetailType = "D"
            Else
                dicMergedTransactions.Add(strOld, objOld.TransactionDetailNo)
            End If
        End If

        ' Negative detail numbers are stored as group 0.
        If objOld.DetailNo >= 0 Then
            objNew.DetailRowGroup = objOld.DetailNo
        Else
            objNew.DetailRowGroup = 0
        End If


        ' Rows without a detail type get type "X".
        If objOld.DetailType = String.Empty Then
            objNew.DetailRowType = "X"
        Else
            objNew.DetailRowType = objOld.DetailType
        End If

        ' Only positive return numbers create or reuse a remittance. The helper can return Nothing
        ' when the new remittance fails validation.
        If objOld.GSTReturnNo > 0 Then
            objNew.GSTRemittanceID = MapTaxReturnTransactionDetails(objOld, True)
        End If

        If objOld.PSTReturnNo > 0 Then
            objNew.PSTRemittanceID = MapTaxReturnTransactionDetails(objOld, False)
        End If

        ' Non-negative amounts, zero included, take the old column upper-cased. Negative amounts
        ' already got the flipped column above, so exactly one of the two branches sets Column.
        If objOld.Amount >= 0 Then
            objNew.Column = objOld.Column.ToUpperInvariant
        End If

        ' Only C and F rows get a capital asset.
        If objOld.Type = "C" OrElse objOld.Type = "F" Then
            ProcessTransDetailCapitalAssets(objOld, objNew)
        End If

        ' Grade 0 yields an empty commodity ID. A non-zero grade goes through the lazily built
        ' grade and commodity maps.
        objNew.AgriStabilityCommodityID = GetCommodityIDByOldGradeID(objOld.InventoryGradeId)
        objNew.InventoryTransactionType = GetInventoryTransactionType(objOld.InventoryTransactionType, objOld.InventoryGradeId)

        If objOld.RefTransNo <> 0 Then

            ' Only Y and H rows record the transaction they pay off, and that transaction must
            ' already be mapped.
            If objOld.Type = "Y" OrElse objOld.Type = "H" Then
                objNew.TransactionIDBeingPaidOff = mdctTransactionsMap.Item(objOld.RefTransNo)
            End If

        End If

        objNew.ItemClearedOnBankRec = objOld.ItemCleared

        ' If the reversed detail is already mapped, its new ID is linked. Otherwise the flag tells
        ' the caller that the referenced detail has not been mapped yet.
        If objOld.RevTransDetailNo > 0 Then

            If mdctTransactionDetailsMap.ContainsKey(objOld.RevTransDetailNo) Then
                objNew.TransactionDetailIDBeingReversed = mdctTransactionDetailsMap.Item(objOld.RevTransDetailNo)
            Else
                blnReverse = True
            End If

        End If

        Return objNew
    End Function

#End Region

#Region " ProcessTransDetailCapitalAssets "

    ''' <summary>
    ''' Resolves the capital asset in this order: the regular asset map, then assets added during
    ''' conversion under the same AssetNo. Next comes any conversion-added asset at all, taken from
    ''' the dictionary's first enumerated key. Only when that dictionary is empty is a new asset
    ''' created.
    ''' </summary>
    Private Sub ProcessTransDetailCapitalAssets(ByVal objOld As iclsTransactionsDetails, ByRef objNew As clsGXTransactionDetails)

        If mdctCapitalAssetMap.ContainsKey(objOld.AssetNo) Then
            objNew.CapitalAssetID = mdctCapitalAssetMap.Item(objOld.AssetNo)

        ElseIf objOld.Type = "C" And mdctCapAssetAddedByConversion.ContainsKey(objOld.AssetNo) Then
            objNew.CapitalAssetID = mdctCapAssetAddedByConversion.Item(objOld.AssetNo)

        ElseIf objOld.Type = "F" And mdctCapAssetAddedByConversion.ContainsKey(objOld.AssetNo) Then
            objNew.CapitalAssetID = mdctCapAssetAddedByConversion.Item(objOld.AssetNo)

        Else

            If mdctCapAssetAddedByConversion.Count > 0 Then

                Dim lstKeys As New List(Of Integer)(mdctCapAssetAddedByConversion.Keys)
                Dim strResult As String = mdctCapAssetAddedByConversion.Item(lstKeys(0))
                objNew.CapitalAssetID = strResult

            Else

                objNew.CapitalAssetID = CreateAndInsertCapitalAsset(objOld)

            End If

        End If

    End Sub

#End Region

#Region " CreateAndInsertCapitalAsset "

    ''' <summary>
    ''' Creates a placeholder capital asset from a detail row, inserts it, and returns its new ID,
    ''' or "0" when validation fails.
    ''' </summary>
    Private Function CreateAndInsertCapitalAsset(ByVal objTD As iclsTransactionsDetails) As String
        Dim objAsset As clsGXCapitalAssets
        Dim strDesc As String
        Dim strNewDesc As String
        Dim lngCCANumber As Integer
        Dim kvp As KeyValuePair(Of String, String)
        Dim strCCAID As String
        Dim lngNextNumber As Integer

        objAsset = New clsGXCapitalAssets
        lngCCANumber = objTD.AssetNo

        With objAsset

            ' Takes the first non-empty schedule ID in enumeration order. If every value is empty,
            ' the last one assigned remains.
            If mdctCCAScheduleMap.Count > 0 Then
                For Each kvp In mdctCCAScheduleMap

                    strCCAID = kvp.Value
                    .CCAScheduleID = strCCAID

                    If Not strCCAID = String.Empty Then
                        Exit For
                    End If

                Next
            End If

            ' The description is cut back in steps so it fits within 50 characters. Example: with
            ' a 20-character message and a 40-character description, "message - description" is 63
            ' long, so "<description>" (42) is used. If that is still over 50, only the message is
            ' used.
            If objTD.Description = String.Empty Then
                strNewDesc = utlMsg.GetString(5245, "", "", "")
            Else
                strNewDesc = utlMsg.GetString(5245, "", "", "") & " - " & objTD.Description
            End If
            If strNewDesc.Length > 50 Then
                strNewDesc = "<" & objTD.Description & ">"
                If strNewDesc.Length > 50 Then
                    strNewDesc = utlMsg.GetString(5245, "", "", "")
                End If
            End If
            .Description = strNewDesc
            .SerialNumber = "N/A"
            .PurchaseDate = mobjCurrentFiscalYear.FiscalYearBegin
            .OriginalCost = objTD.Amount
            .AdjustedCost = objTD.Amount
            .GSTPaid = Decimal.Zero
            .ScreenPSTAmount = Decimal.Zero
            .PSTPaid = Decimal.Zero
            .AssetLife = 0
            .SalvageValue = Decimal.Zero
            .ManagementDepreciationRate = Decimal.Zero
            .NetBookValue = Decimal.Zero
            .BusinessPercent = 100D
            .Tag = String.Empty

        End With

        If objAsset.IsValidForInsert Then

            prvGXCapitalAssets.Insert(objAsset)

            ' A zero AssetNo is replaced with the smallest positive number not already used as a
            ' key. When the call comes from ProcessTransDetailCapitalAssets, the dictionary is
            ' empty, so this is always 1.
            If lngCCANumber = 0 Then

                lngNextNumber = lngCCANumber + 1
                Do Until Not mdctCapAssetAddedByConversion.ContainsKey(lngNextNumber)
                    lngNextNumber += 1
                Loop

                lngCCANumber = lngNextNumber
            End If

            ' Only C rows and reversal rows register the new asset for reuse. An F row that is not
            ' a reversal inserts an asset without registering it.
            If objTD.Type = "C" Or objTD.RevTransDetailNo > 0 Then
                mdctCapAssetAddedByConversion.Add(lngCCANumber, objAsset.CapitalAssetID)
            End If

            ' Non-reversal rows log an information-only conversion message naming the transaction
            ' and the asset description.
            If objTD.RevTransDetailNo = 0 Then
                AddConversionError(utlMsg.GetString(5246, objTD.TransactionNo.ToString, objAsset.Description, ""), objTD.TransactionDetailNo.ToString, menmErrType.intInfoOnly)
            End If

            strDesc = objAsset.CapitalAssetID

        Else
            strDesc = "0"
        End If

        Return strDesc
    End Function

#End Region

#Region " MapTaxReturnTransactionDetails "

    ''' <summary>
    ''' Returns the new remittance ID for a detail's GST return (type 1) or PST return (type 2). A
    ''' return number that is already cached reuses its ID. Otherwise the remittance spans the
    ''' earliest to the latest remittance date recorded for that return number.
    ''' </summary>
    Private Function MapTaxReturnTransactionDetails(ByVal objOldTD As iclsTransactionsDetails, _
                                                    ByVal blnIsGST As Boolean) As String
        Dim objGXTR As clsGXTaxRemittances
        Dim strGXTRID As String
        Dim datEnd As Date
        Dim datStart As Date
        Dim intReturnNo As Integer

        strGXTRID = String.Empty

        If blnIsGST Then

            If mdctGSTTaxRemittances.ContainsKey(objOldTD.GSTReturnNo) Then
                strGXTRID = mdctGSTTaxRemittances.Item(objOldTD.GSTReturnNo)

            ElseIf objOldTD.GSTReturnNo > 0 Then

                intReturnNo = objOldTD.GSTReturnNo
                datStart = iprvTransactions.MinimumTaxRemittanceDate(intReturnNo, 1)
                datEnd = iprvTransactions.MaximumTaxRemittanceDate(intReturnNo, 1)

                objGXTR = New clsGXTaxRemittances
                objGXTR.StartDate = datStart
                objGXTR.StopDate = datEnd
                objGXTR.RemittanceType = 1
                objGXTR.TaxRemittanceNumber = intReturnNo

                ' On failed validation nothing is inserted or cached, so a later detail with the
                ' same return number tries again.
                If Not objGXTR.IsValidForInsertUpdateGen Then
                    Return Nothing
                End If

                prvGXTaxRemittances.Insert(objGXTR)

                strGXTRID = objGXTR.TaxRemittanceID

                mdctGSTTaxRemittances.Add(objOldTD.GSTReturnNo, strGXTRID)

            End If

        Else

            If mdctPSTTaxRemittances.ContainsKey(objOldTD.PSTReturnNo) Then
                strGXTRID = mdctPSTTaxRemittances.Item(objOldTD.PSTReturnNo)

            ElseIf objOldTD.PSTReturnNo > 0 Then

                intReturnNo = objOldTD.PSTReturnNo
                datStart = iprvTransactions.MinimumTaxRemittanceDate(intReturnNo, 2)
                datEnd = iprvTransactions.MaximumTaxRemittanceDate(intReturnNo, 2)

                objGXTR = New clsGXTaxRemittances
                objGXTR.StartDate = datStart
                objGXTR.StopDate = datEnd
                objGXTR.RemittanceType = 2
                objGXTR.TaxRemittanceNumber = intReturnNo

                If Not objGXTR.IsValidForInsertUpdateGen Then
                    Return Nothing
                End If

                prvGXTaxRemittances.Insert(objGXTR)

                strGXTRID = objGXTR.TaxRemittanceID

                mdctPSTTaxRemittances.Add(objOldTD.PSTReturnNo, strGXTRID)

            End If

        End If

        ' Stays empty when the return number is zero or negative and not cached.
        Return strGXTRID
    End Function

#End Region

#Region " MapMemorizedTransactions "

    ''' <summary>
    ''' Maps a memorized transaction header. Unlike the detail mappers, it leaves the bank account
    ''' and contacts unset when an old number is not mapped, instead of raising an error.
    ''' </summary>
    Private Function MapMemorizedTransactions(ByVal objOld As iclsMemorizedTrans) As clsGXMemorizedTransactions

        Dim objNew As New clsGXMemorizedTransactions
        Dim blnExists As Boolean

        objNew.TransactionName = objOld.Name
        objNew.TransactionType = objOld.Type
        objNew.Reference = objOld.Number

        If objOld.AcctNo > 0 Then

            blnExists = mdctAccountMap.ContainsKey(objOld.AcctNo)

            If blnExists Then
                objNew.BankAccountID = mdctAccountMap.Item(objOld.AcctNo)
            End If

        End If

        objOld.Description = objOld.Description.Trim
        ' An empty description also logs an information-only conversion message keyed by MemNo.
        If objOld.Description = String.Empty Then
            objNew.Description = "<" & utlMsg.GetString(3663, "", "", "") & ">"
            AddConversionError(utlMsg.GetString(5171, objNew.TransactionName, objNew.Description, ""), objOld.MemNo.ToString, menmErrType.intInfoOnly)
        Else
            objNew.Description = objOld.Description
        End If
        objNew.Amount = objOld.Amount

        If objOld.CardNo > 0 Then

            blnExists = mdctContactsMap.ContainsKey(objOld.CardNo)

            If blnExists Then
                objNew.ContactID = mdctContactsMap.Item(objOld.CardNo)
            End If

        End If

        If objOld.PSACardNo > 0 Then

            blnExists = mdctContactsMap.ContainsKey(objOld.PSACardNo)

            If blnExists Then
                objNew.PSAContactID = mdctContactsMap.Item(objOld.PSACardNo)
            End If

        End If

        ' Each flag tests whether PaymentMethod contains the constant as a substring, so several
        ' flags can be true at once. InStr returns 0 for a Nothing string.
        If InStr(objOld.PaymentMethod, cnsPaymentMethodCash) = 0 Then
            objNew.IsCash = False
        Else
            objNew.IsCash = True
        End If

        If InStr(objOld.PaymentMethod, cnsPaymentMethodCheque) = 0 Then
            objNew.IsCheque = False
        Else
            objNew.IsCheque = True
        End If

        If InStr(objOld.PaymentMethod, cnsPaymentMethodCreditCard) = 0 Then
            objNew.IsCreditCard = False
        Else
            objNew.IsCreditCard = True
        End If

        If InStr(objOld.PaymentMethod, cnsPaymentMethodCharge) = 0 Then
            objNew.IsCharge = False
        Else
            objNew.IsCharge = True
        End If

        objNew.ScreenEnteredWith = objOld.Source
        objNew.NameAndAddress = objOld.NameAddress
        objNew.PrintChecked = ConvertStringToBoolean(objOld.PrintInvoice)

        Return objNew

    End Function

#End Region

#Region " MapMemorizedTransactionDetails "

    ''' <summary>
    ''' Maps one memorized detail row. Its MemNo must already be in mdctMemorizedTransactionMap, so
    ''' headers have to be mapped before their details.
    ''' </summary>
    Private Function MapMemorizedTransactionDetails(ByVal objOld As iclsMemorizedDetails) As clsGXMemorizedTransactionDetails

        Dim objNew As New clsGXMemorizedTransactionDetails

        Select Case objOld.TransDetailType

            ' G and H rows use the receivable account and X and Y rows the payable account, both
            ' with the mapped contact; other types map AcctNo to a ledger account.
            Case "G", "H"

                objNew.ContactID = mdctContactsMap.Item(objOld.AcctNo)
                objNew.AccountID = mstrAccountsReceivableGUID

            Case "X", "Y"

                objNew.ContactID = mdctContactsMap.Item(objOld.AcctNo)
                objNew.AccountID = mstrAccountsPayableGUID

            Case Else

                objNew.AccountID = mdctAccountMap.Item(objOld.AcctNo)

        End Select

        objNew.MemorizedTransactionID = mdctMemorizedTransactionMap.Item(objOld.MemNo)
        objNew.SortOrder = objOld.DetailNo
        objNew.TransactionDetailType = objOld.TransDetailType
        objNew.Quantity = objOld.Quantity
        objNew.Amount = objOld.Amount

        objOld.Description = objOld.Description.Trim
        If objOld.Description = String.Empty Then
            objNew.Description = "<" & utlMsg.GetString(3663, "", "", "") & ">"
        Else
            objNew.Description = objOld.Description
        End If

        ' Tax codes not found in the static TaxesColumnTrans list are stored as "U".
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TaxesColumnTrans, objOld.TaxCode) Then
            objNew.TaxCode = objOld.TaxCode
        Else
            objNew.TaxCode = "U"
        End If

        If objOld.GSTUsed = String.Empty Then
            objNew.GSTUsed = "N"
        Else
            objNew.GSTUsed = objOld.GSTUsed
        End If

        If objOld.PSTUsed = String.Empty Then
            objNew.PSTUsed = "N"
        Else
            objNew.PSTUsed = objOld.PSTUsed
        End If
        objNew.GSTAmount = objOld.GST
        objNew.PSTAmount = objOld.PST
        objNew.AddPST = ConvertStringToBoolean(objOld.AddPST)
        objNew.AmountWithoutPST = objOld.Total

        Return objNew

    End Function

#End Region

#Region " MapOldBankRecTransactions "

    ''' <summary>
    ''' Copies only the date and reference of an old unreconciled bank transaction.
    ''' </summary>
    Private Function MapOldBankRecTransactions(ByVal objOld As iclsTransactionsUnrec) As clsGXOldBankRecTransactions

        Dim objOldBankRecTrans As New clsGXOldBankRecTransactions
        objOldBankRecTrans.TransactionDate = objOld.DateFld
        objOldBankRecTrans.Reference = objOld.Number

        Return objOldBankRecTrans
    End Function

#End Region

#Region " MapOldBankRecTransactionsDetails "
    ''' <summary>
    ''' The parent must already be in mdctOldBankRecTransactionsMap and the account in
    ''' mdctAccountMap, so headers are mapped before details.
    ''' </summary>
    Private Function MapOldBankRecTransactionsDetails(ByVal objOld As iclsTransactionsUnrecDetails) As clsGXOldBankRecTransactionDetails
        Dim objOldBankRecTransDetail As New clsGXOldBankRecTransactionDetails
        objOldBankRecTransDetail.OldTransactionID = mdctOldBankRecTransactionsMap.Item(objOld.TransactionNo)
        objOldBankRecTransDetail.TransactionDetailType = objOld.Type
        objOldBankRecTransDetail.AccountID = mdctAccountMap.Item(objOld.AcctNo)
        objOldBankRecTransDetail.Amount = objOld.Amount
        objOldBankRecTransDetail.Column = objOld.Column
        objOldBankRecTransDetail.ItemClearedOnBankRec = objOld.ItemCleared
        objOld.Description = objOld.Description.Trim
        If objOld.Description = String.Empty Then
            objOldBankRecTransDetail.Description = "<" & utlMsg.GetString(3663, "", "", "") & ">"
        Else
            objOldBankRecTransDetail.Description = objOld.Description
        End If
        Return objOldBankRecTransDetail
    End Function
#End Region

#Region " Init commodity maps "

    ' The old file's grade and commodity numbers have no table in this code that gives their new
    ' AgriStability commodity, so the maps start empty: an old commodity number gets no commodity
    ' type, and a grade found in the old file has no mapping (GetCommodityIDByOldGradeID).

    Private Sub InitGradeMap()
        mdicGradeMap = New Dictionary(Of Integer, Integer)
    End Sub

    Private Sub InitCommodities()
        ' Commodities are keyed by the number the grade map yields. The added dictionary caches
        ' the returned ID per old grade, and the list holds commodity IDs already inserted.
        mdicCommodities = New Dictionary(Of Integer, clsGXAgriStabilityCommodities)
        mdicCommoditiesAdded = New Dictionary(Of Integer, String)
        lstAgristabilityCommodityIDs = New List(Of String)
    End Sub

    Private Sub InitCommodityTypeMap()
        mdicCommodityTypeMap = New Dictionary(Of Integer, mgrGXStatic.genmAgriStabilityCommodityType)
    End Sub

#End Region

#Region " GetCommodityIDByOldGradeID "

    ''' <summary>
    ''' Returns the new commodity ID for an old grade, inserting the commodity on first use. Grade 0
    ''' yields an empty string.
    ''' </summary>
    Private Function GetCommodityIDByOldGradeID(ByVal intOldGradeID As Integer) As String

        Dim objGXAgriStabilityCommodities As clsGXAgriStabilityCommodities

        If intOldGradeID = 0 Then Return String.Empty

        If mdicGradeMap Is Nothing Then
            InitGradeMap()
        End If

        If mdicCommodities Is Nothing Then
            InitCommodities()
        End If

        If mdicCommoditiesAdded.ContainsKey(intOldGradeID) Then

            Return mdicCommoditiesAdded.Item(intOldGradeID)

        Else

            ' The grade must be present in the grade map, and its result must be present in the
            ' commodities map, or Item raises KeyNotFoundException.
            objGXAgriStabilityCommodities = mdicCommodities.Item(mdicGradeMap.Item(intOldGradeID))

            ' An invalid commodity returns an empty string and is not cached, so the same grade is
            ' checked again next time.
            If Not objGXAgriStabilityCommodities.IsValidForInsert() Then
                Return String.Empty
            End If

            ' Several grades can lead to one commodity. Example: if grades 11 and 12 both lead to
            ' the same commodity ID, the first call inserts it and the second only caches the ID
            ' for grade 12.
            If Not lstAgristabilityCommodityIDs.Contains(objGXAgriStabilityCommodities.AgriStabilityCommodityID) Then
                prvGXAgriStabilityCommodities.Insert(objGXAgriStabilityCommodities)
                lstAgristabilityCommodityIDs.Add(objGXAgriStabilityCommodities.AgriStabilityCommodityID)
            End If
            mdicCommoditiesAdded.Add(intOldGradeID, objGXAgriStabilityCommodities.AgriStabilityCommodityID)

            Return objGXAgriStabilityCommodities.AgriStabilityCommodityID

        End If

    End Function

#End Region

#Region " GetCommodityTypeByOldCommodityID "

    ''' <summary>
    ''' Looks up a commodity type for an old commodity number, lazily creating the map.
    ''' </summary>
    Private Function GetCommodityTypeByOldCommodityID(ByVal intOldCommodityID As Integer) As mgrGXStatic.genmAgriStabilityCommodityType

        ' Returning Nothing from a function typed as an enum yields the enum's zero value, the
        ' same result as an unmapped number.
        If intOldCommodityID = 0 Then Return Nothing

        If mdicCommodityTypeMap Is Nothing Then
            InitCommodityTypeMap()
        End If

        If mdicCommodityTypeMap.ContainsKey(intOldCommodityID) Then
            Return mdicCommodityTypeMap.Item(intOldCommodityID)
        End If

        Return Nothing

    End Function

#End Region

#Region " GetInventoryTransactionType "

    ''' <summary>
    ''' Translates the old inventory transaction type. Empty and "E" become empty strings, and every
    ''' other value passes through except the one case below.
    ''' </summary>
    Private Function GetInventoryTransactionType(ByVal strOldTransactionType As String, _
                                                 ByVal intOldGradeID As Integer) As String

        Dim objGXAgriStabilityCommodities As clsGXAgriStabilityCommodities

        If strOldTransactionType = "" Then
            Return String.Empty
        End If

        If strOldTransactionType = "E" Then
            Return String.Empty
        End If

        If mdicGradeMap Is Nothing Then
            InitGradeMap()
        End If

        If mdicCommodities Is Nothing Then
            InitCommodities()
        End If

        ' Unlike GetCommodityIDByOldGradeID, there is no guard for grade 0, so the grade must be
        ' mapped even when it is zero.
        objGXAgriStabilityCommodities = mdicCommodities.Item(mdicGradeMap.Item(intOldGradeID))

        ' A "U" transaction on a commodity whose type is Inputs is returned as "I".
        If objGXAgriStabilityCommodities.CommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Inputs And strOldTransactionType = "U" Then
            Return "I"
        End If

        Return strOldTransactionType

    End Function

#End Region

End Class
End Namespace
