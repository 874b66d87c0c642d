''' <summary>
''' Manages capital assets. Static wrappers pass lookups and state queries through to
''' prvGXCapitalAssets and prvGXTransactionDetails, while the Operations region holds the business
''' rules. Insert, update, delete and split each run inside one connection transaction and validate
''' the asset just before writing it. They report failures through glbError.SetError with a False
''' result instead of throwing. The Check methods validate an asset before those writes and share
''' CheckCapitalAsset for the basic field rules. GetDepreciationForClass builds one CCA row from
''' class totals, and the GetDepTool family projects yearly depreciation of single assets under
''' several methods.
''' </summary>
Friend Class mgrGXCapitalAssets

    ''' <summary>
    ''' Multiplier applied to the straight-line percent (100 / asset life) for declining balance; a
    ''' 5-year life gives 1.5 × 20 = 30% of the remaining balance per year.
    ''' </summary>
    Private Const dDBRatio As Decimal = 1.5D
    ''' <summary>
    ''' Multiplier for double declining balance; a 5-year life gives 2 × 20 = 40% of the remaining
    ''' balance per year.
    ''' </summary>
    Private Const dDDBRatio As Decimal = 2D

    Public Shared Function GetListAll() As List(Of clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetListAll()
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetDictionaryAll()
    End Function

    Public Shared Function GetAvailableForSale() As Dictionary(Of String, clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetAvailableForSale()
    End Function

    Public Shared Function GetAvailableForSaleIDList(ByVal dtmAsAt As Date) As List(Of String)
        Return prvGXCapitalAssets.GetAvailableForSaleIDList(dtmAsAt)
    End Function

    Public Shared Function GetAvailableForSaleByAccountID(ByVal strAccountID As String) As List(Of clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetAvailableForSaleByAccountID(strAccountID)
    End Function

    Public Shared Function GetByKey(ByVal strCapitalAssetID As String) As clsGXCapitalAssets
        Return prvGXCapitalAssets.GetByKey(strCapitalAssetID)
    End Function

    Public Shared Function GetAvailableForSaleList() As List(Of clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetAvailableForSaleList()
    End Function

    Public Shared Function GetAvailableForSaleListByCCAClass(strCCAClass As String) As List(Of clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetAvailableForSaleListByCCAClass(strCCAClass)
    End Function

    ''' <summary>
    ''' Returns the first asset linked to the schedule, or Nothing when none is linked; when several
    ''' assets share the schedule, only the first one in the provider's list is returned.
    ''' </summary>
    Public Shared Function GetByCCAScheduleID(strCCAScheduleID As String) As clsGXCapitalAssets
        Dim lst As List(Of clsGXCapitalAssets) = prvGXCapitalAssets.GetListByCCAScheduleID(strCCAScheduleID)
        If lst.Count > 0 Then
            Return lst(0)
        End If
        Return Nothing
    End Function

    Public Shared Function IsAvailableForSale(ByVal strCapitalAssetID As String,
                                              Optional ByVal strTransactionIDToExlude As String = "") As Boolean
        Return prvGXCapitalAssets.IsAvailableForSale(strCapitalAssetID, strTransactionIDToExlude)
    End Function

    Public Shared Function GetState(ByVal strCapitalAssetID As String,
                                    Optional ByVal strTransactionIDToExlude As String = "") As mgrGXStatic.genmCapitalAssetState
        Return prvGXCapitalAssets.GetState(strCapitalAssetID, strTransactionIDToExlude)
    End Function

    Public Shared Function GetPurchaseDate(ByVal strCapitalAssetId As String) As Date
        Return prvGXCapitalAssets.GetPurchaseDate(strCapitalAssetId)
    End Function

    ''' <summary>
    ''' True when the asset has transaction details of type "C" or "F"; IsPurchased below checks "C"
    ''' alone, so "F" is what separates the two.
    ''' </summary>
    Public Shared Function IsPurchasedOrSold(ByVal strCapitalAssetID As String) As Boolean
        Return prvGXCapitalAssets.HasTransactionDetailTypes(strCapitalAssetID, {"C", "F"})
    End Function

    Public Shared Function IsPurchased(ByVal strCapitalAssetID As String) As Boolean
        Return prvGXCapitalAssets.HasTransactionDetailTypes(strCapitalAssetID, {"C"})
    End Function

    Public Shared Function GetTotalPurchasesByCCAScheduleID(ByVal strCCAScheduleID As String) As Decimal
        Return prvGXCapitalAssets.GetPurchasesOrSalesByCCAScheduleID(strCCAScheduleID, True)
    End Function

    Public Shared Function GetListTransactionDetailsByCapitalAssetID(ByVal strCapitalAssetID As String) As List(Of clsGXTransactionDetails)
        Return prvGXTransactionDetails.GetListByCapitalAssetID(strCapitalAssetID)
    End Function

    Public Shared Function GetTagsList() As List(Of GARDENIA.AEListItemString)
        Return prvGXCapitalAssets.GetUniqueTagsAsListItems()
    End Function

#Region "Operations"

    ''' <summary>
    ''' Builds one CCA row for a class from the totals in objLinqCCADep, with each column derived
    ''' from earlier ones, so the assignment order matters. Worked case with no DIEP or AIIP
    ''' purchases: opening 1000, purchases 400 and disposals 100 give a subtotal of 1300, additions
    ''' on remainder of 400, a half-off of (400 - 0 - 100) × 0.5 = 150 and a base of 1150; at rate
    ''' 20 and a pro-rate of 1 the claim is 230 and the closing UCC is 1070.
    ''' </summary>
    Public Shared Function GetDepreciationForClass(objLinqCCADep As clsLinqCCADepreciation, strFiscalYearID As String, strDepreciationRate As String) As clsGXCCADepreciation
        Dim objCCADepClass As New clsGXCCADepreciation
        With objCCADepClass
            .Col01_ClassNumber = objLinqCCADep.ClassNumber
            .Col02_BeginningBalance = objLinqCCADep.BeginningBalance
            .Col03_Purchases = objLinqCCADep.Purchases
            .Col04_PurchasesDIEP = objLinqCCADep.PurchasesDIEP
            .Col05_Disposals = objLinqCCADep.Disposals
            .Col06_DispositionsDIEP = objLinqCCADep.DispositionsDIEP
            .Col07_SubTotal = .Col02_BeginningBalance + .Col03_Purchases - .Col05_Disposals
            ' With neither DIEP total present the column is forced to 0; otherwise it is net DIEP
            ' purchases capped at the subtotal, e.g. DIEP purchases of 300 against a subtotal of
            ' 1300 give 300, and that whole amount becomes immediate expensing.
            If .Col04_PurchasesDIEP = 0 AndAlso .Col06_DispositionsDIEP = 0 Then
                .Col08_UCCDIEP = 0
            Else
                .Col08_UCCDIEP = Math.Min(.Col04_PurchasesDIEP - .Col06_DispositionsDIEP, .Col07_SubTotal)
            End If
            .Col09_ImmediateExpensing = .Col08_UCCDIEP * 1
            ' Purchases left after the DIEP portion; with 400 purchased and 300 DIEP this is 100,
            ' which then drives the half-off and the AIIP disposal columns.
            .Col10_AdditionsOnRemainder = .Col03_Purchases - .Col08_UCCDIEP
            .Col11_PurchasesAIIP = objLinqCCADep.PurchasesAIIP + objLinqCCADep.PurchasesAIIPPhaseOut
            .Col12_RemainingUCC = Math.Max(.Col07_SubTotal - .Col09_ImmediateExpensing, 0)
            ' Disposals first absorb the non-AIIP additions, and only the excess reduces the AIIP
            ' cost; Math.Max keeps both columns from going negative.
            .Col13_SalesToReduceAIIP = Math.Max(.Col05_Disposals - .Col10_AdditionsOnRemainder + .Col11_PurchasesAIIP, 0)
            .Col14_CostAIIPPurchases = Math.Max(.Col11_PurchasesAIIP - .Col13_SalesToReduceAIIP, 0)
            Dim decAAIPFactor As Decimal = mgrCRA.GetCCAAIIPFactorByClassNumber(.Col01_ClassNumber)
            Dim decAAIPPhaseOutFactor As Decimal = mgrCRA.GetCCAAIIPPhaseFactorByClassNumber(.Col01_ClassNumber)
            Dim decMultiplerAIIP As Decimal
            ' Guards the division below; otherwise the multiplier is the average of the regular
            ' and phase-out factors weighted by their purchase amounts, so 200 regular and 0
            ' phase-out yields exactly the regular factor.
            If .Col11_PurchasesAIIP = 0 Then
                decMultiplerAIIP = 0
            Else
                decMultiplerAIIP = (objLinqCCADep.PurchasesAIIP * decAAIPFactor + objLinqCCADep.PurchasesAIIPPhaseOut * decAAIPPhaseOutFactor) / .Col11_PurchasesAIIP
            End If
            .Col15_AdjustmentAIIP = Math.Max(.Col14_CostAIIPPurchases * decMultiplerAIIP, 0)
            ' Half of net additions after AIIP purchases and disposals is removed from the base;
            ' when disposals exceed additions the result floors at 0 rather than adding to the
            ' base.
            .Col16_HalfOff = Math.Max((.Col10_AdditionsOnRemainder - .Col11_PurchasesAIIP - .Col05_Disposals) * 0.5D, 0)
            .Col17_BaseAmount = .Col07_SubTotal - .Col08_UCCDIEP + .Col15_AdjustmentAIIP - .Col16_HalfOff
            ' "M" selects the class maximum rate and "U" the user rate; any other code gives rate
            ' 0, so the claim becomes only the immediate expensing.
            Select Case strDepreciationRate
                Case "M"
                    .Col18_RateCCA = objLinqCCADep.MaximumCCADepreciationRate
                Case "U"
                    .Col18_RateCCA = objLinqCCADep.UserDepreciationRate
                Case Else
                    .Col18_RateCCA = 0
            End Select
            ' The rate is a percentage, hence the / 100; the fiscal-year pro-rate scales only the
            ' rate-based part, and immediate expensing is added after rounding at its full amount.
            .Col19_ClaimCCA = utlCmn.Round((mgrGXFiscalYears.GetProRate(strFiscalYearID) * .Col17_BaseAmount * .Col18_RateCCA) / 100) + .Col09_ImmediateExpensing
            .Col20_UCCEndOfYear = .Col07_SubTotal - .Col19_ClaimCCA
        End With
        Return objCCADepClass
    End Function

    ''' <summary>
    ''' Deletion is allowed only while the asset is still available for sale; otherwise the error
    ''' message is set and False is returned.
    ''' </summary>
    Public Shared Function CanDelete(ByVal obj As clsGXCapitalAssets) As Boolean
        If Not IsAvailableForSale(obj.CapitalAssetID) Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaDelact)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Inserts a new schedule first when objCCASchedule has no ID yet, then copies its generated ID
    ''' onto the asset so validation and the asset insert see the link; an existing schedule is left
    ''' untouched and its ID is not copied.
    ''' </summary>
    Public Shared Function InsertCapitalAsset(ByVal objCapitalAsset As clsGXCapitalAssets, ByVal objCCASchedule As clsGXCCASchedule) As Boolean
        Try
            Using transaction = glbConnections.Connection.CreateTransaction
                ' CCA Schedule
                If objCCASchedule.CCAScheduleID.Length = 0 Then
                    ' The second argument is True only for class 10.1.
                    If Not mgrGXCCASchedule.InsertCCASchedule(objCCASchedule, objCCASchedule.ClassNumber = "10.1", True) Then
                        ' Any early Return inside the Using block leaves without calling Commit,
                        ' so nothing written in this block is committed.
                        Return False
                    End If
                    objCapitalAsset.CCAScheduleID = objCCASchedule.CCAScheduleID
                End If
                ' Capital Asset
                If Not objCapitalAsset.IsValidForInsert Then
                    Return False
                End If
                prvGXCapitalAssets.Insert(objCapitalAsset)
                transaction.Commit()
            End Using
        Catch ex As Exception
            ' Exceptions from validation or the providers are recorded in glbError and turned into
            ' a False result, so callers check the return value and read glbError for the reason.
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Same flow as the overload above but without schedule handling; any CCAScheduleID on the
    ''' asset comes from the caller.
    ''' </summary>
    Public Shared Function InsertCapitalAsset(ByVal objCapitalAsset As clsGXCapitalAssets) As Boolean
        Try
            Using transaction = glbConnections.Connection.CreateTransaction
                If Not objCapitalAsset.IsValidForInsert Then
                    Return False
                End If
                prvGXCapitalAssets.Insert(objCapitalAsset)
                transaction.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Schedule handling is optional: Nothing skips it, an empty ID inserts and relinks a new
    ''' schedule, and an existing ID updates that schedule in place. objCCAScheduleToDelete is
    ''' removed only after the asset update, so the asset row already holds its new link when the
    ''' old schedule goes; a failed delete abandons the whole transaction.
    ''' </summary>
    Public Shared Function UpdateCapitalAsset(ByVal objCapitalAsset As clsGXCapitalAssets, ByVal objCCASchedule As clsGXCCASchedule, Optional ByVal objCCAScheduleToDelete As clsGXCCASchedule = Nothing) As Boolean
        Try
            Using transaction = glbConnections.Connection.CreateTransaction
                ' CCA Schedule
                ' - Update CCA schedule if data is present
                If objCCASchedule IsNot Nothing Then
                    If objCCASchedule.CCAScheduleID.Length = 0 Then
                        If Not mgrGXCCASchedule.InsertCCASchedule(objCCASchedule, objCCASchedule.ClassNumber = "10.1", True) Then
                            Return False
                        End If
                        objCapitalAsset.CCAScheduleID = objCCASchedule.CCAScheduleID
                    Else
                        If Not mgrGXCCASchedule.UpdateCCASchedule(objCCASchedule, objCCASchedule.ClassNumber = "10.1", True) Then
                            Return False
                        End If
                    End If
                End If
                ' Capital Asset
                If Not objCapitalAsset.IsValidForUpdate Then
                    Return False
                End If
                prvGXCapitalAssets.Update(objCapitalAsset)
                ' CCA Schedule
                If objCCAScheduleToDelete IsNot Nothing AndAlso Not mgrGXCCASchedule.DeleteCCASchedule(objCCAScheduleToDelete, True) Then
                    Return False
                End If
                transaction.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    Public Shared Function DeleteCapitalAsset(ByVal objCapitalAsset As clsGXCapitalAssets) As Boolean
        Try
            Using transaction = glbConnections.Connection.CreateTransaction
                ' CCA Schedule
                Dim objCCASchedule As clsGXCCASchedule = objCapitalAsset.GetCCASchedule
                ' - Delete FMV
                prvGXCapitalAssetFairMarketValues.DeleteByCapitalAssetID(objCapitalAsset.CapitalAssetID)
                ' Capital Asset
                If Not objCapitalAsset.IsValidForDelete Then
                    Return False
                End If
                prvGXCapitalAssets.Delete(objCapitalAsset)
                ' CCA Schedule
                If objCCASchedule IsNot Nothing AndAlso objCCASchedule.ClassNumber = "10.1" AndAlso Not mgrGXCCASchedule.DeleteCCASchedule(objCCASchedule, True) Then
                    Return False
                End If
                transaction.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Writes both halves of a split in one transaction: the reduced original is updated, then the
    ''' new asset is inserted; if either validation fails or a provider throws, neither change is
    ''' committed.
    ''' </summary>
    Public Shared Function SplitCapitalAsset(ByVal objCapitalAssetOld As clsGXCapitalAssets, ByVal objCapitalAssetNew As clsGXCapitalAssets) As Boolean
        Try
            Using transaction = glbConnections.Connection.CreateTransaction
                ' Capital Asset
                If Not objCapitalAssetOld.IsValidForUpdate Then
                    Return False
                End If
                prvGXCapitalAssets.Update(objCapitalAssetOld)
                If Not objCapitalAssetNew.IsValidForInsert Then
                    Return False
                End If
                prvGXCapitalAssets.Insert(objCapitalAssetNew)
                transaction.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Validates a proposed split, choosing rules by the original asset's state. An asset with
    ''' purchase or sale details needs the new part dated within the current fiscal year and passing
    ''' the transaction checks. An asset still held from setup needs it dated outside the current
    ''' fiscal year, with both parts passing the setup checks. Any other state goes straight to the
    ''' amount checks.
    ''' </summary>
    Public Shared Function CheckCapitalAssetSplit(ByVal objOld As clsGXCapitalAssets, ByVal objNew As clsGXCapitalAssets) As Boolean
        If IsPurchasedOrSold(objOld.CapitalAssetID) Then
            If Not mgrGXFiscalYears.IsValidDateCurrentFiscal(objNew.PurchaseDate, False) Then
                glbError.SetError(utlMsgBase.CapitalAssets.ErCaPurchnotfiscal, 172)
                Return False
            End If
            If Not CheckCapitalAssetForTransaction(objNew, objNew.GetCCASchedule.ClassNumber, True) Then
                Return False
            End If
        ElseIf IsAvailableForSale(objOld.CapitalAssetID) Then
            If mgrGXFiscalYears.IsValidDateCurrentFiscal(objNew.PurchaseDate, False) Then
                glbError.SetError(utlMsgBase.CapitalAssets.ErCaDate, 172)
                Return False
            End If
            If Not CheckCapitalAssetForSetup(objOld) Then
                Return False
            End If
            If Not CheckCapitalAssetForSetup(objNew) Then
                Return False
            End If
        End If
        ' The original keeps what was not moved to the new asset, so any negative amount means
        ' more was split off than it held.
        If objOld.OriginalCost < 0 Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaSplitamt, 173)
            Return False
        End If
        If objOld.AdjustedCost < 0 Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaSplitamt, 174)
            Return False
        End If
        If objOld.GSTPaid < 0 Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaSplitamt, 175)
            Return False
        End If
        If objOld.PSTPaid < 0 Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaSplitamt, 177)
            Return False
        End If
        If objOld.NetBookValue < 0 Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaSplitamt, 181)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Applies the basic checks, then GST/PST limits by province and CCA class. When a tax rule
    ''' fails it sets the error and rewrites obj, moving the disallowed tax into OriginalCost and
    ''' AdjustedCost before returning False, so the caller gets corrected figures to show or retry
    ''' with. A failure of the class 10.1 cost limit changes nothing on obj.
    ''' </summary>
    Public Shared Function CheckCapitalAssetForTransaction(ByVal obj As clsGXCapitalAssets, ByVal strCCAClassNumber As String, ByVal blnValidateGSTPST As Boolean) As Boolean
        If Not CheckCapitalAsset(obj) Then
            Return False
        End If
        If Not blnValidateGSTPST Then
            Return True
        End If
        ' The tax caps come from the class 10.1 maximum cost effective on the purchase date,
        ' multiplied by the GST and adjusted PST rates and rounded; only the 10.1 branches use
        ' them.
        Dim decMaximumCost As Decimal = mgrCRA.GetCCAScheduleRatesByClassNumberEffectiveDate("10.1", obj.PurchaseDate).MaximumCost
        Dim decGSTPaidMax As Decimal = utlCmn.Round(decMaximumCost * mgrGXBusinessInformation.Settings.GSTRate)
        Dim decPSTPaidMax As Decimal = utlCmn.Round(decMaximumCost * mgrGXBusinessInformation.Settings.AdjustedPSTRate)
        ' Under province "QC" both GST and PST are judged; classes other than 10.1, 10, 6 and 8
        ' fall out of the Select and pass unchanged.
        If mgrGXBusinessInformation.Settings.Province = "QC" Then
            Select Case strCCAClassNumber
                Case "10.1"
                    ' Below the 10.1 maximum cost the asset is rejected with no changes. At 90%
                    ' business use or more, tax above its cap is moved into cost, checking GST
                    ' before PST, one per call; e.g. GST 4000 against a cap of 1500 adds 2500 to
                    ' both costs and leaves GST at 1500. With both taxes within their caps,
                    ' control falls through and returns True.
                    If obj.AdjustedCost < decMaximumCost Then
                        glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidation101, decMaximumCost.ToString("##,###,###.00;(##,###,###.00)"))
                        Return False
                    ElseIf obj.GSTPaid + obj.PSTPaid = 0 Then
                        Return True
                    ElseIf obj.BusinessPercent >= 90 Then
                        If obj.GSTPaid > decGSTPaidMax Then
                            glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidation101GTE90Bus, decGSTPaidMax.ToString("##,###,###.00;(##,###,###.00)"))
                            obj.OriginalCost += obj.GSTPaid - decGSTPaidMax
                            obj.AdjustedCost += obj.GSTPaid - decGSTPaidMax
                            obj.GSTPaid = decGSTPaidMax
                            Return False
                        ElseIf obj.PSTPaid > decPSTPaidMax Then
                            glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidationQc101GTE90BusPST, decPSTPaidMax.ToString("##,###,###.00;(##,###,###.00)"))
                            obj.OriginalCost += obj.PSTPaid - decPSTPaidMax
                            obj.AdjustedCost += obj.PSTPaid - decPSTPaidMax
                            obj.PSTPaid = decPSTPaidMax
                            Return False
                        End If
                    ElseIf obj.BusinessPercent < 90 Then
                        glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidationQc101LT90Bus)
                        obj.OriginalCost += obj.GSTPaid + obj.PSTPaid
                        obj.AdjustedCost += obj.GSTPaid + obj.PSTPaid
                        obj.GSTPaid = 0
                        obj.PSTPaid = 0
                        Return False
                    End If
                ' Class 10 keeps its tax only above 50% business use; at 50% or below both taxes
                ' move into cost.
                Case "10"
                    If obj.GSTPaid + obj.PSTPaid = 0 OrElse obj.BusinessPercent > 50 Then
                        Return True
                    Else
                        glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidationQc10LT50Bus)
                        obj.OriginalCost += obj.GSTPaid + obj.PSTPaid
                        obj.AdjustedCost += obj.GSTPaid + obj.PSTPaid
                        obj.GSTPaid = 0
                        obj.PSTPaid = 0
                        Return False
                    End If
                ' For classes 6 and 8, business use of 10% or less moves all tax into cost, 90% or
                ' more keeps it, and in between only the personal share moves. With 60% business
                ' use, GST 100 and PST 200, 40 and 80 move, both costs rise by 120, GST becomes 60
                ' and PST 120, and False is still returned.
                Case "6", "8"
                    If obj.GSTPaid + obj.PSTPaid = 0 Then
                        Return True
                    ElseIf obj.BusinessPercent <= 10 Then
                        glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidationQc68LT10Bus)
                        obj.OriginalCost += obj.GSTPaid + obj.PSTPaid
                        obj.AdjustedCost += obj.GSTPaid + obj.PSTPaid
                        obj.GSTPaid = 0
                        obj.PSTPaid = 0
                        Return False
                    ElseIf obj.BusinessPercent >= 90 Then
                        Return True
                    Else
                        glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidationQc68LT90Bus)
                        Dim decITCAdjustGST As Decimal = utlCmn.Round((1 - obj.BusinessPercent / 100) * obj.GSTPaid)
                        Dim decITCAdjustPST As Decimal = utlCmn.Round((1 - obj.BusinessPercent / 100) * obj.PSTPaid)
                        obj.OriginalCost += decITCAdjustGST + decITCAdjustPST
                        obj.AdjustedCost += decITCAdjustGST + decITCAdjustPST
                        obj.GSTPaid -= decITCAdjustGST
                        obj.PSTPaid -= decITCAdjustPST
                        Return False
                    End If
            End Select
        ElseIf strCCAClassNumber = "10.1" Then
            If obj.AdjustedCost < decMaximumCost Then
                glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidation101, decMaximumCost.ToString("##,###,###.00;(##,###,###.00)"))
                Return False
            ElseIf obj.GSTPaid = 0 Then
                Return True
            ElseIf mgrGXBusinessInformation.Settings.TypeOfBusiness = "C" Then
                If obj.BusinessPercent > 50 And obj.GSTPaid > decGSTPaidMax Then
                    glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidation101GT50Bus, decGSTPaidMax.ToString("##,###,###.00;(##,###,###.00)"))
                    obj.OriginalCost += obj.GSTPaid - decGSTPaidMax
                    obj.AdjustedCost += obj.GSTPaid - decGSTPaidMax
                    obj.GSTPaid = decGSTPaidMax
                    Return False
                ElseIf obj.BusinessPercent <= 50 Then
                    glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidation101LTE50Bus)
                    obj.OriginalCost += obj.GSTPaid
                    obj.AdjustedCost += obj.GSTPaid
                    obj.GSTPaid = 0
                    Return False
                End If
            ElseIf obj.BusinessPercent >= 90 And obj.GSTPaid > decGSTPaidMax Then
                glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidation101GTE90Bus, decGSTPaidMax.ToString("##,###,###.00;(##,###,###.00)"))
                obj.OriginalCost += obj.GSTPaid - decGSTPaidMax
                obj.AdjustedCost += obj.GSTPaid - decGSTPaidMax
                obj.GSTPaid = decGSTPaidMax
                Return False
            ElseIf obj.BusinessPercent < 90 Then
                glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidation101LT90Bus)
                obj.OriginalCost += obj.GSTPaid
                obj.AdjustedCost += obj.GSTPaid
                obj.GSTPaid = 0
                Return False
            End If
        Else
            ' Every other class outside "QC" moves GST into cost only at 50% business use or less.
            If obj.GSTPaid <> 0 AndAlso obj.BusinessPercent <= 50 Then
                glbError.SetError(utlMsgBase.CapitalAssets.CAAddValidationLTE50Bus)
                obj.OriginalCost += obj.GSTPaid
                obj.AdjustedCost += obj.GSTPaid
                obj.GSTPaid = 0
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Field rules shared by the transaction and setup checks; the first failing rule sets its
    ''' message and stops.
    ''' </summary>
    Private Shared Function CheckCapitalAsset(ByVal obj As clsGXCapitalAssets) As Boolean
        If obj.Description.Length = 0 Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaDesc, 170)
            Return False
        ElseIf obj.PurchaseDate = glbConstants.cndtEmptyDate Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaDate, 172)
            Return False
        ElseIf obj.BusinessPercent = 0 Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaBusPercent, 182)
            Return False
        ElseIf obj.BusinessPercent < 100 And obj.PersonalDrawingAccountID.Length = 0 Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaBusPercentPersDraw, 183)
            Return False
        ElseIf obj.PurchaseDate <= #11/20/2018# And obj.UseAcceleratedInvestmentIncentive Or
                obj.PurchaseDate >= #1/1/2034# And obj.UseAcceleratedInvestmentIncentive Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaUseAcceleratedInvestmentIncentiveInvalidForPurchaseDate, 186)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A new asset (empty ID), or one not bought through a transaction but still held, counts as
    ''' opening setup and must be dated before the current fiscal year begins; purchased assets skip
    ''' the date rule.
    ''' </summary>
    Public Shared Function CheckCapitalAssetForSetup(ByVal obj As clsGXCapitalAssets) As Boolean
        If Not CheckCapitalAsset(obj) Then
            Return False
        End If
        If obj.CapitalAssetID.Length = 0 OrElse (Not IsPurchased(obj.CapitalAssetID) AndAlso IsAvailableForSale(obj.CapitalAssetID)) Then
            If obj.PurchaseDate >= mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.FiscalYearBegin Then
                glbError.SetError(utlMsgBase.CapitalAssets.ErCaDate, 172)
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Creates the second half of a split; class 10.1 assets and assets no longer available cannot
    ''' be split. Business use, drawing account, purchase date, asset life, management rate, tag and
    ''' CCA schedule are copied, so both halves stay in the same schedule. Description, serial
    ''' number and every amount start empty or zero for the caller to fill.
    ''' </summary>
    Public Shared Function SplitNew(ByVal objOld As clsGXCapitalAssets) As clsGXCapitalAssets
        Dim objNew As New clsGXCapitalAssets
        If objOld.GetCCASchedule.ClassNumber = "10.1" Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaSplit101)
            Return Nothing
        ElseIf Not IsAvailableForSale(objOld.CapitalAssetID) Then
            glbError.SetError(utlMsgBase.CapitalAssets.ErCaSplitsold)
            Return Nothing
        Else
            objNew.Description = String.Empty
            objNew.BusinessPercent = objOld.BusinessPercent
            objNew.PersonalDrawingAccountID = objOld.PersonalDrawingAccountID
            objNew.SerialNumber = String.Empty
            objNew.PurchaseDate = objOld.PurchaseDate
            objNew.OriginalCost = 0
            objNew.AdjustedCost = 0
            objNew.GSTPaid = 0
            objNew.ScreenPSTAmount = 0
            objNew.PSTPaid = 0
            objNew.AssetLife = objOld.AssetLife
            objNew.SalvageValue = 0
            objNew.ManagementDepreciationRate = objOld.ManagementDepreciationRate
            objNew.NetBookValue = 0
            objNew.Tag = objOld.Tag

            objNew.CCAScheduleID = objOld.CCAScheduleID
            Return objNew
        End If
    End Function

    Public Shared Function GetArrayListByCCAClass(ByVal sCCAClass As String) As List(Of clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetArrayListByCCAClass(sCCAClass)
    End Function

    ''' <summary>
    ''' Wraps one asset in a list so it goes through the same loop; an asset with AssetLife 0 is
    ''' skipped there, giving an empty list with iYearMin 9999 and iYearMax 0.
    ''' </summary>
    Public Shared Function GetDepToolArrayListOne(ByVal obj As clsGXCapitalAssets, ByRef iYearMin As Integer, ByRef iYearMax As Integer) As List(Of clsGXCapitalAssetDep)
        Dim lst As New List(Of clsGXCapitalAssets)
        lst.Add(obj)
        Return GetDepToolArrayList(lst, iYearMin, iYearMax)
    End Function

    Public Shared Function GetDepToolArrayListAll(ByRef iYearMin As Integer, ByRef iYearMax As Integer) As List(Of clsGXCapitalAssetDep)
        Dim lstFinal As List(Of clsGXCapitalAssetDep) = GetDepToolArrayList(GetAvailableForSaleList, iYearMin, iYearMax)
        ' LINQ OrderBy is stable, so the second OrderBy sorts by numeric class and keeps
        ' description order within each class.
        Return lstFinal.OrderBy(Function(y) y.CapitalAsset.Description).OrderBy(Function(x) x.ClassNumberSort).ToList
    End Function

    Public Shared Function GetDepToolArrayListByCCAClass(ByVal sCCAClass As String, ByRef iYearMin As Integer, ByRef iYearMax As Integer) As List(Of clsGXCapitalAssetDep)
        ' Accepts the comma-separated form of the class number and turns it into "10.1" before the
        ' lookup.
        If sCCAClass = "10,1" Then
            sCCAClass = "10.1"
        End If
        Return GetDepToolArrayList(GetAvailableForSaleListByCCAClass(sCCAClass), iYearMin, iYearMax)
    End Function

    ''' <summary>
    ''' Builds one projection per asset with a nonzero life and widens iYearMin and iYearMax to
    ''' cover them all; when nothing qualifies the starting values of 9999 and 0 remain, so Min is
    ''' greater than Max.
    ''' </summary>
    Public Shared Function GetDepToolArrayList(ByVal lst As List(Of clsGXCapitalAssets), ByRef iYearMin As Integer, ByRef iYearMax As Integer) As List(Of clsGXCapitalAssetDep)
        Dim lstFinal As New List(Of clsGXCapitalAssetDep)
        Dim objItm As clsGXCapitalAssetDep
        Dim objCapAsset As clsGXCapitalAssets
        iYearMin = 9999
        iYearMax = 0
        For Each objCapAsset In lst
            ' Skipping zero-life assets here keeps the single-asset overload from showing its
            ' error message for each of them.
            If objCapAsset.AssetLife = 0 Then
                Continue For
            End If
            objItm = GetDepToolArrayList(objCapAsset)
            lstFinal.Add(objItm)
            If objItm.YearMin < iYearMin Then iYearMin = objItm.YearMin
            If objItm.YearMax > iYearMax Then iYearMax = objItm.YearMax
        Next
        Return lstFinal
    End Function

    ''' <summary>
    ''' Projects one asset over its life, year by year, with a running balance for each method. UD
    ''' applies the management rate, and DB/DDB their multiplied straight-line percent, to the
    ''' remaining balance. SL spreads cost less salvage evenly, and SOYD weights cost less salvage
    ''' by the remaining-years digit. Example with cost 1000, salvage 0, life 5 and rate 25: SL
    ''' gives 200 every year, DB 300 then 210, DDB 400 then 240, SOYD about 333.33, 266.67, 200,
    ''' 133.33 and 66.67, and UD 250 then 187.50.
    ''' </summary>
    Public Shared Function GetDepToolArrayList(ByVal obj As clsGXCapitalAssets) As clsGXCapitalAssetDep
        Dim objFinal As clsGXCapitalAssetDep
        ' A null asset or a zero life shows a message and returns Nothing; the list overload
        ' filters zero life beforehand.
        If obj Is Nothing Then
            utlMsg.ShowErrorMessage(utlMsgBase.CapitalAssets.DepToolErNoAssets)
            Return Nothing
        End If
        If obj.AssetLife = 0 Then
            utlMsg.ShowErrorMessage(utlMsgBase.CapitalAssets.DepToolErNoAssetLife)
            Return Nothing
        End If
        ' The schedule supplies the class label and its numeric sort key below.
        Dim objCCASchedule As clsGXCCASchedule = mgrGXCCASchedule.GetCCAScheduleByKey(obj.CCAScheduleID)
        Dim decNBV = obj.OriginalCost - obj.SalvageValue
        Dim decUDOriginal As Decimal = obj.OriginalCost
        Dim decSLOriginal As Decimal = decNBV
        Dim decDBOriginal As Decimal = obj.OriginalCost
        Dim decDDBOriginal As Decimal = obj.OriginalCost
        Dim decSOYDOriginal As Decimal = decNBV
        Dim decCCAU As Decimal = obj.OriginalCost
        Dim decCCAM As Decimal = obj.OriginalCost
        Dim iCapLife As Integer = obj.AssetLife
        Dim iSOYDTotal As Integer
        Dim dtmCapDate As Date
        Dim dMgtRate As Decimal = obj.ManagementDepreciationRate
        Dim objDet As clsGXCapitalAssetDepDetail
        Dim DVal As Decimal
        Dim dDB As Decimal
        Dim dDDB As Decimal
        Dim dCCAU As Decimal
        Dim dCCAM As Decimal
        Dim i As Integer

        'Sum of the Years Digit (SYD) = 1 + 2 + 3 + 4 + ...
        For i = 1 To iCapLife
            iSOYDTotal = iSOYDTotal + i
        Next

        dtmCapDate = obj.PurchaseDate
        dtmCapDate = dtmCapDate.AddDays(obj.PurchaseDate.Day - 1)
        Dim dSL As Decimal = GetDepToolSL(decSLOriginal, iCapLife)
        Dim dblDB As Decimal
        Dim dblDDB As Decimal
        Dim DBSL As Boolean = False
        Dim DDBSL As Boolean = False
        ' Assigning Nothing to a Decimal gives 0, so when cost equals salvage DB and DDB project 0
        ' every year, and SL and SOYD are 0 as well.
        If decSLOriginal = 0 Then
            dblDB = Nothing
            dblDDB = Nothing
        Else
            ' Straight-line percent per year, e.g. 20 for a 5-year life, later multiplied by 1.5
            ' or 2.
            dblDB = 100D / iCapLife
            dblDDB = 100D / iCapLife
        End If

        ' The class number is converted under the neutral culture so that parsing "10.1" does not
        ' depend on the user's decimal separator; the normal culture is restored right after.
        glbCulture.SetCultureNeutral()
        objFinal = New clsGXCapitalAssetDep
        objFinal.CapitalAsset = obj
        objFinal.YearMin = dtmCapDate.Year
        ' YearMax is the last of iCapLife consecutive years starting at YearMin, e.g. Y to Y+4 for
        ' a 5-year life.
        objFinal.YearMax = dtmCapDate.AddYears(iCapLife - 1).Year
        objFinal.ClassNumber = objCCASchedule.ClassNumber
        objFinal.ClassNumberSort = Convert.ToDecimal(objCCASchedule.ClassNumber)
        glbCulture.SetCultureNormal()
        ' i counts down from the life, so the SOYD digit is largest in the first projected year.
        For i = iCapLife To 1 Step -1
            DVal = GetDepToolUD(decUDOriginal, dMgtRate)
            If Not DBSL Then
                dDB = GetDepToolDB(decDBOriginal, dblDB, i, DBSL)
            End If
            If Not DDBSL Then
                dDDB = GetDepToolDDB(decDDBOriginal, dblDDB, i, DDBSL)
            End If
            Dim dSOYD As Decimal = GetDepToolSOYD(decNBV, iSOYDTotal, i)
            objDet = New clsGXCapitalAssetDepDetail
            objDet.Year = dtmCapDate.Year
            objDet.UD = DVal
            objDet.SL = dSL
            objDet.DB = dDB
            objDet.DDB = dDDB
            objDet.SOYD = dSOYD
            objDet.CCAU = dCCAU
            objDet.CCAM = dCCAM
            dtmCapDate = dtmCapDate.AddYears(1)

            ' Each balance drops by this year's amount, so the next year's UD, DB and DDB work on
            ' what remains; SL and SOYD amounts come from fixed inputs, so their running balances
            ' only track what is left.
            decUDOriginal -= objDet.UD
            decSLOriginal -= objDet.SL
            decDBOriginal -= objDet.DB
            decDDBOriginal -= objDet.DDB
            decSOYDOriginal -= objDet.SOYD
            decCCAU -= objDet.CCAU
            decCCAM -= objDet.CCAM

            objFinal.Detail.Add(objDet)
        Next

        Return objFinal
    End Function

    Private Shared Function GetDepToolSL(ByVal decAmount As Decimal, ByVal intLife As Integer) As Decimal
        ' STRAIGHT LINE METHOD
        If intLife = 0 Then
            Return 0
        Else
            Return decAmount / intLife
        End If
    End Function

    ''' <summary>
    ''' Declining-balance charge for one year: 1.5 × percent / 100 of the remaining balance passed
    ''' in, e.g. 0.3 × 700 = 210.
    ''' </summary>
    Private Shared Function GetDepToolDB(ByVal decAmount As Decimal, ByVal decDBPercent As Decimal, ByVal intYears As Integer, ByRef becDBSL As Boolean) As Decimal
        ' DECLINING BALANCE METHOD
        Return (dDBRatio * decDBPercent / 100) * decAmount
    End Function

    ''' <summary>
    ''' Same calculation as GetDepToolDB with a factor of 2, e.g. 0.4 × 600 = 240.
    ''' </summary>
    Private Shared Function GetDepToolDDB(ByVal dAmount As Decimal, ByVal dDBPercent As Decimal, ByVal iYears As Integer, ByRef bDBSL As Boolean) As Decimal
        ' DOUBLE DECLINING BALANCE METHOD
        Return (dDDBRatio * dDBPercent / 100) * dAmount
    End Function

    ''' <summary>
    ''' Charge for the year with digit iYear: dAmount × iYear / total. The integer division is done
    ''' in Double and converted to Decimal, and a zero total gives 0.
    ''' </summary>
    Private Shared Function GetDepToolSOYD(ByVal dAmount As Decimal, ByVal iSOYDTotal As Integer, ByVal iYear As Integer) As Decimal
        ' SUM OF THE YEARS DIGIT METHOD
        If iSOYDTotal = 0 Then
            Return 0
        Else
            Return dAmount * CDec(iYear / iSOYDTotal)
        End If
    End Function

    ''' <summary>
    ''' Management rate percent applied to the remaining balance; 25 on 750 gives 187.50.
    ''' </summary>
    Private Shared Function GetDepToolUD(ByVal dAmount As Decimal, ByVal dUDRate As Decimal) As Decimal
        Dim rate As Decimal = dUDRate / 100
        Return dAmount * rate
    End Function

#End Region

End Class
