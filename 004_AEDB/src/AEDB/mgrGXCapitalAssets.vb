Namespace AEDB
Friend Class mgrGXCapitalAssets

    ''' <summary>
    ''' These scale the straight-line percentage 100/life. A life of 5 gives 20 percent, so DB takes
    ''' 30 percent and DDB 40 percent of the remaining balance.
    ''' </summary>
    Private Const dDBRatio As Decimal = 1.5D
    Private Const dDDBRatio As Decimal = 2D

#Region "Capital Asset Gets"

    Public Shared Function GetListAll() As List(Of clsGXCapitalAssets)
        'Get all the Capital Assets for the Current Business (from Asset Summary) 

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

    Public Shared Function GetAvailableForSaleIDList() As List(Of String)
        Return prvGXCapitalAssets.GetAvailableForSaleIDList()
    End Function

    Public Shared Function GetAvailableForSaleExcludeID(ByVal strCapitalAssetIDToExclude As String) As List(Of clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetAvailableForSaleExcludeID(strCapitalAssetIDToExclude)
    End Function

    Public Shared Function GetAvailableForSaleByClassNumber(ByVal strClassNumber As String) As List(Of clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetAvailableForSaleByClassNumber(strClassNumber)
    End Function

    Public Shared Function GetAvailableForSaleByAccountID(ByVal strAccountID As String) As List(Of clsGXCapitalAssets)
        Return prvGXCapitalAssets.GetAvailableForSaleByAccountID(strAccountID)
    End Function

    Public Shared Function GetByKey(ByVal strCapitalAssetID As String) As clsGXCapitalAssets
        'Get the Capital Asset for the key

        Return prvGXCapitalAssets.GetByKey(strCapitalAssetID)
    End Function

    ''' <summary>
    ''' Returns the first asset on the schedule, or Nothing when no asset uses it.
    ''' </summary>
    Public Shared Function GetByCCAScheduleID(strCCAScheduleID As String) As clsGXCapitalAssets
        Dim lstCapitalAssets As List(Of clsGXCapitalAssets)

        lstCapitalAssets = prvGXCapitalAssets.GetListByCCAScheduleID(strCCAScheduleID)

        If lstCapitalAssets.Count > 0 Then
            Return lstCapitalAssets.Item(0)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function IsAvailableForSale(ByVal strCapitalAssetID As String, Optional ByVal strTransactionIDToExlude As String = "") As Boolean
        Return prvGXCapitalAssets.IsAvailableForSale(strCapitalAssetID, strTransactionIDToExlude)
    End Function

    Public Shared Function GetPurchaseDate(ByVal strCapitalAssetId As String) As Date
        Return prvGXCapitalAssets.GetPurchaseDate(strCapitalAssetId)
    End Function

    Public Shared Function IsPurchasedOrSold(ByVal strCapitalAssetID As String) As Boolean
        ' Is this asset purchased or sold?
        Return prvGXCapitalAssets.HasTransactionDetailTypes(strCapitalAssetID, _
                New String() {"C", "F"})
    End Function

    Public Shared Function IsPurchased(ByVal strCapitalAssetID As String) As Boolean
        ' Is this asset purchased?
        Return prvGXCapitalAssets.HasTransactionDetailTypes(strCapitalAssetID, _
                New String() {"C"})
    End Function

    Public Shared Function GetTotalPurchasesByCCAScheduleID(ByVal strCCAScheduleID As String) As Decimal
        ' Get the total of the purchases in this class based on the CCA Schedule
        Return prvGXCapitalAssets.GetPurchasesOrSalesByCCAScheduleID(strCCAScheduleID, True)
    End Function

    Public Shared Function GetListPurchasesByCapitalAssetID(ByVal strCapitalAssetID As String) As List(Of clsGXTransactionDetails)
        ' Get all of the transaction details that represent purchases of this asset
        Return prvGXTransactionDetails.GetListByCapitalAssetID(strCapitalAssetID, True)
    End Function

    Public Shared Function GetTotalSalesByCCAScheduleID(ByVal strCCAScheduleID As String) As Decimal
        ' Get the total of the sales in this class based on the CCA Schedule
        Return prvGXCapitalAssets.GetPurchasesOrSalesByCCAScheduleID(strCCAScheduleID, False)
    End Function

    Public Shared Function GetListSalesByCapitalAssetID(ByVal strCapitalAssetID As String) As List(Of clsGXTransactionDetails)
        ' Get all of the transaction details that represent sales of this asset
        Return prvGXTransactionDetails.GetListByCapitalAssetID(strCapitalAssetID, False)
    End Function


    Public Shared Function GetListTransactionDetailsByCapitalAssetID(ByVal strCapitalAssetID As String) As List(Of clsGXTransactionDetails)
        ' Get all of the transaction details for a Capital Asset
        Return prvGXTransactionDetails.GetListByCapitalAssetID(strCapitalAssetID)
    End Function

#End Region

#Region "Capital Asset Adds/Updates/Deletes"

    ''' <summary>
    ''' Half of the net additions is held back from the base. Example: beginning 10000, purchases
    ''' 4000, disposals 1000 give SubTotal 13000, HalfOff 1500 and BaseAmount 11500. At rate 30 with
    ''' a pro-rate of 1, ClaimCCA is 3450 and UCCEndOfYear is 9550.
    ''' </summary>
    Public Shared Function GetDepreciationForClass(ByVal strClassNumber As String, _
                                                   ByVal strFiscalYearID As String, _
                                                   ByVal decBeginningBalance As Decimal, _
                                                   ByVal decPurchases As Decimal, _
                                                   ByVal decDisposals As Decimal, _
                                                   ByVal strDepreciationRate As String, _
                                                   ByVal decMaximumCCADepreciationRate As Decimal, _
                                                   ByVal decUserDepreciationRate As Decimal _
                                                   ) As clsGXCCADepreciation

        Dim objDepreciation As New clsGXCCADepreciation
        Const decHalfOffRate As Decimal = 2D

        objDepreciation.SubTotal = (decBeginningBalance + decPurchases) - decDisposals

        ' Can this be negative?
        If objDepreciation.SubTotal < 0D Then
            ' Yes

            ' Set to zero
            objDepreciation.SubTotal = 0D
            objDepreciation.HalfOff = 0D
            objDepreciation.BaseAmount = 0D
        Else
            ' No
            objDepreciation.HalfOff = (decPurchases - decDisposals) / decHalfOffRate

            ' Class 10.1 keeps a negative HalfOff. When there are disposals, the base is half the
            ' beginning balance, e.g. 20000 gives 10000, whatever was bought or sold.
            If strClassNumber = "10.1" Then
                If decDisposals <> 0D Then
                    objDepreciation.BaseAmount = decBeginningBalance / decHalfOffRate
                Else
                    objDepreciation.BaseAmount = objDepreciation.SubTotal - objDepreciation.HalfOff
                End If
            Else
                ' Can this be negative?
                If objDepreciation.HalfOff < 0D Then
                    ' Yes - set to zero
                    objDepreciation.HalfOff = 0D
                End If

                objDepreciation.BaseAmount = objDepreciation.SubTotal - objDepreciation.HalfOff
            End If
        End If

        ' Get the depreciation rate
        If strDepreciationRate = "M" Then
            objDepreciation.RateCCA = decMaximumCCADepreciationRate / 100D
        Else
            ' Is the rate set?
            If strDepreciationRate = "U" Then
                ' Yes 
                objDepreciation.RateCCA = decUserDepreciationRate / 100D
            Else
                ' No
                objDepreciation.RateCCA = 0D
            End If
        End If

        ' Take the proration into account
        objDepreciation.ClaimCCA = utlCmn.Round(mgrGXFiscalYears.GetProRate(strFiscalYearID) * objDepreciation.BaseAmount * objDepreciation.RateCCA)
        objDepreciation.UCCEndOfYear = objDepreciation.SubTotal - objDepreciation.ClaimCCA

        'If the class number is 10.1 and UCCEndOfYear is less than 0 then set UCCEndOfYear = 0
        If (strClassNumber = "10.1") And (objDepreciation.UCCEndOfYear < 0D) Then
            objDepreciation.UCCEndOfYear = 0D
        End If

        Return objDepreciation
    End Function

    ''' <summary>
    ''' All updates share one transaction. The first asset that fails validation returns False
    ''' before Commit, so none of the earlier updates in the loop are committed. An empty list
    ''' commits nothing and returns True.
    ''' </summary>
    Public Shared Function UpdateCapitalAssetList(ByVal lst As IEnumerable(Of clsGXCapitalAssets)) As Boolean
        'Update all the Capital Assets for a specific business

        Try
            'set up transaction
            Using trn As clsDbTransaction = glbConnections.Connection.CreateTransaction()

                For Each obj As clsGXCapitalAssets In lst
                    'validate the rules to update
                    If Not obj.IsValidForUpdate() Then
                        Return False
                    End If

                    'update
                    prvGXCapitalAssets.Update(obj)
                Next
                trn.Commit()
            End Using

        Catch ex As Exception
            'set the error
            glbError.SetError(ex, -1, "", "", "")

            Return False
        End Try

        'return success
        Return True
    End Function
    ''' <summary>
    ''' An asset that is no longer available for sale is tied to transactions, so deletion is
    ''' refused with error 99.
    ''' </summary>
    Public Shared Function CanDelete(ByVal obj As clsGXCapitalAssets) As Boolean
        'Can this record be deleted (for Transaction tables)?

        'Capital asset can not be associated with transactions
        If Not IsAvailableForSale(obj.CapitalAssetID) Then
            glbError.SetError(99, "", "", "")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A schedule with an empty ID is inserted in the same transaction, and its new ID is given to
    ''' the asset. An existing schedule is not touched, and the asset keeps its own CCAScheduleID.
    ''' </summary>
    Public Shared Function InsertCapitalAsset(ByVal objCapitalAsset As clsGXCapitalAssets, ByVal objCCASchedule As clsGXCCASchedule) As Boolean
        'Add the Capital Asset for a specific business

        'try the insert
        Try
            'Start the transaction
            Using trn As clsDbTransaction = glbConnections.Connection.CreateTransaction()

                'If no CCA Schedule, insert it
                If objCCASchedule.CCAScheduleID.Length = 0 Then
                    If Not mgrGXCCASchedule.InsertCCASchedule(objCCASchedule, objCCASchedule.ClassNumber = "10.1", True) Then Return False
                    objCapitalAsset.CCAScheduleID = objCCASchedule.CCAScheduleID
                End If

                'validate the rules to insert
                If (Not objCapitalAsset.IsValidForInsert()) Then
                    Return False
                End If

                'insert
                prvGXCapitalAssets.Insert(objCapitalAsset)

                'commit the insert
                trn.Commit()
            End Using

        Catch ex As Exception
            'set the error
            glbError.SetError(ex, -1, "", "", "")

            Return False
        End Try

        Return True
    End Function

    Public Shared Function InsertCapitalAsset(ByVal objCapitalAsset As clsGXCapitalAssets) As Boolean
        'Add the Capital Asset for a specific business

        'try the insert
        Try
            'Start the transaction
            Using trn As clsDbTransaction = glbConnections.Connection.CreateTransaction()

                'validate the rules to insert
                If (Not objCapitalAsset.IsValidForInsert()) Then
                    Return False
                End If

                'insert
                prvGXCapitalAssets.Insert(objCapitalAsset)

                'commit the insert
                trn.Commit()
            End Using

        Catch ex As Exception
            'set the error
            glbError.SetError(ex, -1, "", "", "")

            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Order matters. A new schedule is inserted first so its ID can be copied onto the asset
    ''' before validation. The old schedule is deleted only after the asset row has been updated.
    ''' Passing Nothing for objCCASchedule leaves schedules untouched.
    ''' </summary>
    Public Shared Function UpdateCapitalAsset(ByVal objCapitalAsset As clsGXCapitalAssets, _
                                              ByVal objCCASchedule As clsGXCCASchedule, _
                                              Optional ByVal objCCAScheduleToDelete As clsGXCCASchedule = Nothing) As Boolean
        'Update the Capital Asset for a specific business

        'try the update
        Try
            'Start the transaction
            Using trn As clsDbTransaction = glbConnections.Connection.CreateTransaction()

                If objCCASchedule IsNot Nothing Then
                    'Manage the CCA Schedule        
                    If objCCASchedule.CCAScheduleID.Length = 0 Then
                        'If no CCA Schedule, insert it
                        If Not mgrGXCCASchedule.InsertCCASchedule(objCCASchedule, objCCASchedule.ClassNumber = "10.1", True) Then Return False
                        objCapitalAsset.CCAScheduleID = objCCASchedule.CCAScheduleID

                    Else
                        If (Not mgrGXCCASchedule.UpdateCCASchedule(objCCASchedule, objCCASchedule.ClassNumber = "10.1", True)) Then
                            Return False
                        End If
                    End If
                End If

                'validate the rules to update
                If (Not objCapitalAsset.IsValidForUpdate()) Then
                    Return False
                End If

                'update the capital asset
                prvGXCapitalAssets.Update(objCapitalAsset)

                ' Are we deleting a CCA?
                If objCCAScheduleToDelete Is Nothing OrElse _
                    mgrGXCCASchedule.DeleteCCASchedule(objCCAScheduleToDelete, True) Then
                Else
                    Return False
                End If

                'commit the update
                trn.Commit()
            End Using

        Catch ex As Exception
            'set the error
            glbError.SetError(ex, -1, "", "", "")

            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The schedule is read before the asset row is deleted, because it is still needed afterwards.
    ''' Fair market value rows are removed before validation, so a failed validation leaves the
    ''' Using block without committing them.
    ''' </summary>
    Public Shared Function DeleteCapitalAsset(ByVal objCapitalAsset As clsGXCapitalAssets) As Boolean
        'Delete the Capital Asset for a specific business

        'try the delete
        Try
            'start the transaction
            Using trn As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                Dim objCCASchedule As clsGXCCASchedule

                objCCASchedule = objCapitalAsset.GetCCASchedule()

                prvGXCapitalAssetFairMarketValues.DeleteByCapitalAssetID(objCapitalAsset.CapitalAssetID)

                ' Validate the rules to delete
                If (Not objCapitalAsset.IsValidForDelete()) Then
                    Return False
                End If

                prvGXCapitalAssets.Delete(objCapitalAsset)

                ' Are we deleting a Class 10.1?
                If Not objCCASchedule Is Nothing AndAlso objCCASchedule.ClassNumber = "10.1" Then
                    ' Yes
                    If (Not mgrGXCCASchedule.DeleteCCASchedule(objCCASchedule, True)) Then
                        Return False
                    End If
                End If

                'commit the delete
                trn.Commit()
            End Using

        Catch ex As Exception
            'set the error
            glbError.SetError(ex, -1, "", "", "")

            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The old asset is updated and the new one inserted in one transaction. If either validation
    ''' fails, the method returns before Commit.
    ''' </summary>
    Public Shared Function SplitCapitalAsset(ByVal objCapitalAssetOld As clsGXCapitalAssets, ByVal objCapitalAssetNew As clsGXCapitalAssets) As Boolean
        'Split the Capital Asset in two for a specific business

        'try the insert
        Try
            'start the transaction
            Using trn As clsDbTransaction = glbConnections.Connection.CreateTransaction()

                'validate the rules for updating
                If (Not objCapitalAssetOld.IsValidForUpdate()) Then
                    Return False
                End If

                'update
                prvGXCapitalAssets.Update(objCapitalAssetOld)

                'validate the rules to insert
                If (Not objCapitalAssetNew.IsValidForInsert()) Then
                    Return False
                End If

                'insert
                prvGXCapitalAssets.Insert(objCapitalAssetNew)

                'commit the insert
                trn.Commit()
            End Using

        Catch ex As Exception
            'set the error
            glbError.SetError(ex, -1, "", "", "")

            Return False
        End Try

        Return True
    End Function

#End Region

#Region "Capital Asset Checks"
    Private Shared Function CheckCapitalAsset(ByVal obj As clsGXCapitalAssets) As Boolean

        'Description required
        If obj.Description.Length = 0 Then
            glbError.SetError(100, 169, "", "", "")
            Return False
        End If

        'Purchase date required
        If obj.PurchaseDate = glbConstants.cndtEmptyDate Then
            glbError.SetError(98, 171, "", "", "")
            Return False
        End If

        'Business percent required
        If obj.BusinessPercent = 0D Then
            glbError.SetError(2993, 181, "", "", "")
            Return False
        End If

        'Drawing account required?
        If obj.BusinessPercent < 100D _
        And obj.PersonalDrawingAccountID.Length = 0 Then
            glbError.SetError(5426, 182, "", "", "")
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' An empty branch means the check passes. For an existing asset that is purchased or no longer
    ''' available for sale, the date is not checked. Any other asset, including a new one with an
    ''' empty ID, must be dated before the current fiscal year begins.
    ''' </summary>
    Public Shared Function CheckCapitalAssetForSetup(ByVal obj As clsGXCapitalAssets) As Boolean

        'Check required
        If Not CheckCapitalAsset(obj) Then Return False

        'If purchased or not available for sale then the date check is not needed for setup
        If obj.CapitalAssetID.Length <> 0 AndAlso (IsPurchased(obj.CapitalAssetID) OrElse Not IsAvailableForSale(obj.CapitalAssetID)) Then
        ElseIf obj.PurchaseDate < mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.FiscalYearBegin Then
        Else
            glbError.SetError(98, 171, "", "", "")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Class 10.1 assets (error 107) and assets no longer available for sale (error 109) cannot be
    ''' split; both return Nothing. The new half keeps the old CCAScheduleID, so both halves stay in
    ''' the same class, while all amounts start at zero.
    ''' </summary>
    Public Shared Function SplitNew(ByVal objOld As clsGXCapitalAssets) As clsGXCapitalAssets
        'Create a new object for the split dialog
        Dim objNew As New clsGXCapitalAssets

        'If this asset is class 10.1, then the split will not work (at least not for now)
        If objOld.GetCCASchedule.ClassNumber = "10.1" Then
            glbError.SetError(107, "", "", "")
            Return Nothing
        End If

        'If this asset has been purchased or sold, then the split will not work
        If Not IsAvailableForSale(objOld.CapitalAssetID) Then
            glbError.SetError(109, "", "", "")
            Return Nothing
        End If

        'Carry these fields to the new item
        objNew.Description = String.Empty
        objNew.BusinessPercent = objOld.BusinessPercent

        objNew.PersonalDrawingAccountID = objOld.PersonalDrawingAccountID

        'Clear other fields
        objNew.SerialNumber = String.Empty
        objNew.PurchaseDate = objOld.PurchaseDate
        objNew.OriginalCost = 0D
        objNew.AdjustedCost = 0D
        objNew.GSTPaid = 0D
        objNew.ScreenPSTAmount = 0D
        objNew.PSTPaid = 0D
        objNew.AssetLife = objOld.AssetLife
        objNew.SalvageValue = 0D
        objNew.ManagementDepreciationRate = objOld.ManagementDepreciationRate
        objNew.NetBookValue = 0D
        objNew.Tag = objOld.Tag
        objNew.CCAScheduleID = objOld.CCAScheduleID

        Return objNew
    End Function

#End Region

#Region "Depreciation Tool Code"
    Public Shared Function GetArrayListByCCAClass(ByVal sCCAClass As String) As List(Of clsGXCapitalAssets)
        'put a list of all capital assets associated  with the classnumber into a clsGXCapitalAssets

        Return prvGXCapitalAssets.GetArrayListByCCAClass(sCCAClass)
    End Function

    ''' <summary>
    ''' Because this goes through the list overload, an asset with life 0 gives an empty list rather
    ''' than Nothing.
    ''' </summary>
    Public Shared Function GetDepToolArrayListOne(ByVal obj As clsGXCapitalAssets, ByRef iYearMin As Integer, ByRef iYearMax As Integer) As List(Of clsGXCapitalAssetDep)
        Dim lst As New List(Of clsGXCapitalAssets)

        lst.Add(obj)
        Return GetDepToolArrayList(lst, iYearMin, iYearMax)
    End Function

    Public Shared Function GetDepToolArrayListAll(ByRef iYearMin As Integer, ByRef iYearMax As Integer) As List(Of clsGXCapitalAssetDep)
        'returns an list of clsGXCapitalAssetDep
        Dim lstCapitalAsset As List(Of clsGXCapitalAssets)
        Dim lstCAD As List(Of clsGXCapitalAssetDep)

        'write out lstCAD for each element of lstCapitalAsset
        lstCapitalAsset = GetListAll()

        lstCAD = GetDepToolArrayList(lstCapitalAsset, iYearMin, iYearMax)

        'Sort the list
        lstCAD = (From obj In lstCAD Order By obj.CapitalAsset.Description Order By obj.ClassNumberSort).ToList

        Return lstCAD
    End Function

    Public Shared Function GetDepToolArrayListByCCAClass(ByVal sCCAClass As String, ByRef iYearMin As Integer, ByRef iYearMax As Integer) As List(Of clsGXCapitalAssetDep)
        'returns an list of clsGXCapitalAssetDep
        Dim lstCapitalAsset As List(Of clsGXCapitalAssets)

        'If it's class 10.1, prepare for the switch to 10.1
        If sCCAClass = "10,1" Then sCCAClass = "10.1"

        'write out the list for each element of lstCapitalAsset
        lstCapitalAsset = GetArrayListByCCAClass(sCCAClass)

        Return GetDepToolArrayList(lstCapitalAsset, iYearMin, iYearMax)
    End Function

    ''' <summary>
    ''' Assets with AssetLife 0 are skipped silently, so the error message of the single-asset
    ''' overload never appears here. If nothing qualifies, iYearMin stays 9999 and iYearMax stays 0.
    ''' </summary>
    Public Shared Function GetDepToolArrayList(ByVal lst As List(Of clsGXCapitalAssets), ByRef iYearMin As Integer, ByRef iYearMax As Integer) As List(Of clsGXCapitalAssetDep)
        Dim objCapAsset As clsGXCapitalAssets
        Dim lstCAD As New List(Of clsGXCapitalAssetDep)
        Dim objCAD As clsGXCapitalAssetDep

        iYearMin = 9999
        iYearMax = 0

        For Each objCapAsset In lst
            If objCapAsset.AssetLife <> 0 Then
                'Useful life does not equal 0 then 
                objCAD = GetDepToolArrayList(objCapAsset)
                lstCAD.Add(objCAD)
                'dirty way to get the range of year in the assets
                If objCAD.YearMin < iYearMin Then
                    iYearMin = objCAD.YearMin
                End If
                'dirty way to get the range of year in the assets
                If objCAD.YearMax > iYearMax Then
                    iYearMax = objCAD.YearMax
                End If
            End If
        Next

        Return lstCAD

    End Function

    Public Shared Function GetDepToolArrayList(ByVal obj As clsGXCapitalAssets) As clsGXCapitalAssetDep
        Dim objCCASchedule As clsGXCCASchedule
        Dim bolDBSL, bolDDBSL As Boolean
        Dim UD As Decimal
        Dim dSL, dDB, dDDB, dSOYD As Decimal
        Dim CCAU, CCAM As Decimal
        Dim dAmountZero, dAmountSLZero As Decimal
        Dim dAmountUD, dAmountSL, dAmountDB, dAmountDDB, dAmountSOYD, dAmountCCAU, dAmountCCAM As Decimal
        Dim dYearSOYD As Integer
        Dim dYear As Date
        Dim UDRate As Decimal
        Dim dDBRate As Decimal
        Dim dDDBRate As Decimal
        Dim iLife As Integer

        'recreate list of life of Capital Asset, calculations
        Dim iCount As Integer
        Dim objCAD As clsGXCapitalAssetDep
        Dim objCADD As clsGXCapitalAssetDepDetail

        If obj Is Nothing Then
            utlMsg.ShowErrorMessage(1682, "", "")
            Return Nothing

        End If

        If obj.AssetLife = 0 Then
            'life not defined
            utlMsg.ShowErrorMessage(1683, "", "")
            Return Nothing

        End If
        Const iSOYDCount As Integer = 1 ' SOYD first year of life

        objCCASchedule = mgrGXCCASchedule.GetCCAScheduleByKey(obj.CCAScheduleID)

        ' UD, DB, DDB and both CCA balances start from the full cost. SL and SOYD start from cost
        ' minus salvage.
        dAmountZero = obj.OriginalCost
        dAmountSLZero = obj.OriginalCost - obj.SalvageValue

        'Initialize the running amounts for each method
        dAmountUD = dAmountZero
        dAmountSL = dAmountSLZero
        dAmountDB = dAmountZero
        dAmountDDB = dAmountZero
        dAmountSOYD = dAmountSLZero
        dAmountCCAU = dAmountZero
        dAmountCCAM = dAmountZero

        'Get Initial Parameters
        iLife = obj.AssetLife
        UDRate = obj.ManagementDepreciationRate
        dYear = obj.PurchaseDate.AddDays(obj.PurchaseDate.Day - 1)

        'Calculate Things Outside loop
        dSL = GetDepToolSL(dAmountSL, iLife)

        'calculate DB and DDB, handle exception with 0
        If dAmountSL = 0D Then
            dDBRate = 0
            dDDBRate = 0
        Else
            ' DB and DDB start from the same straight-line percentage, and dDBRatio and dDDBRatio
            ' tell them apart. When cost minus salvage is zero, both rates are zero, so DB and DDB
            ' are zero every year.
            dDBRate = 100D / iLife
            dDDBRate = 100D / iLife
        End If

        'Sum of the years' digits
        For iCount = iSOYDCount To iLife
            dYearSOYD = dYearSOYD + iCount
        Next

        ' Convert.ToDecimal uses the current culture, so "10.1" is parsed between these two calls.
        ' As a number, 10.1 sorts between classes 10 and 11.
        glbCulture.SetCultureNeutral()

        'Carrying calculated items to the dlg
        objCAD = New clsGXCapitalAssetDep
        'carrying the capital asset
        objCAD.CapitalAsset = obj
        objCAD.YearMin = dYear.Year
        ' The range covers iLife calendar years. A life of 5 starting in year Y ends in year Y+4.
        objCAD.YearMax = dYear.AddYears(iLife - 1).Year
        objCAD.ClassNumber = objCCASchedule.ClassNumber
        objCAD.ClassNumberSort = Convert.ToDecimal(objCCASchedule.ClassNumber)

        glbCulture.SetCultureNormal()

        'Calculate the depreciation for each year of life
        For iCount = iLife To 1 Step -1
            'calculate UD
            UD = GetDepToolUD(dAmountUD, UDRate)
            If bolDBSL = False Then
                dDB = GetDepToolDB(dAmountDB, dDBRate, iCount, bolDBSL)
            End If
            If bolDDBSL = False Then
                dDDB = GetDepToolDDB(dAmountDDB, dDDBRate, iCount, bolDDBSL)
            End If

            'calculate SOYD
            dSOYD = GetDepToolSOYD(dAmountSLZero, dYearSOYD, iCount)

            objCADD = New clsGXCapitalAssetDepDetail
            objCADD.Year = dYear.Year
            objCADD.UD = UD
            objCADD.SL = dSL
            objCADD.DB = dDB
            objCADD.DDB = dDDB
            objCADD.SOYD = dSOYD
            objCADD.CCAU = CCAU
            objCADD.CCAM = CCAM

            'update years
            dYear = dYear.AddYears(1)
            ' Each balance is reduced by that year's amount, so UD, DB and DDB apply their rates
            ' to what remains. For example, 1000 at 30 percent gives 300, then 210, then 147.
            dAmountUD = dAmountUD - objCADD.UD
            dAmountSL = dAmountSL - objCADD.SL
            dAmountDB = dAmountDB - objCADD.DB
            dAmountDDB = dAmountDDB - objCADD.DDB
            dAmountSOYD = dAmountSOYD - objCADD.SOYD
            dAmountCCAU = dAmountCCAU - objCADD.CCAU
            dAmountCCAM = dAmountCCAM - objCADD.CCAM
            objCAD.Detail.Add(objCADD)

        Next

        Return objCAD

    End Function

    ''' <summary>
    ''' A life of zero returns 0 instead of dividing by zero.
    ''' </summary>
    Private Shared Function GetDepToolSL(ByVal decAmount As Decimal, ByVal intLife As Integer) As Decimal
        'calculates straight line depreciation for one year

        'Prevent checks for divide by zeros....
        If intLife = 0 Then Return 0
        Return decAmount / intLife

    End Function

    ''' <summary>
    ''' The rate is 1.5 times the percentage, applied to the current balance. A percentage of 20
    ''' gives 0.3, so a balance of 1000 yields 300.
    ''' </summary>
    Private Shared Function GetDepToolDB(ByVal decAmount As Decimal, ByVal decDBPercent As Decimal, ByVal intYears As Integer, ByRef becDBSL As Boolean) As Decimal
        Dim dRate As Decimal, dReturn As Decimal

        dRate = (dDBRatio * decDBPercent) / 100
        dReturn = dRate * decAmount
        Return dReturn

    End Function

    Private Shared Function GetDepToolDDB(ByVal dAmount As Decimal, ByVal dDBPercent As Decimal, ByVal iYears As Integer, ByRef bDBSL As Boolean) As Decimal
        Dim dRate As Decimal, dReturn As Decimal

        dRate = dDDBRatio * dDBPercent / 100
        dReturn = dRate * dAmount
        Return dReturn

    End Function

    ''' <summary>
    ''' iYear / iSOYDTotal divides Integers into a Double before CDec, so a share like 1/3 carries
    ''' Double precision into the Decimal result. A zero total returns 0.
    ''' </summary>
    Private Shared Function GetDepToolSOYD(ByVal dAmount As Decimal, ByVal iSOYDTotal As Integer, ByVal iYear As Integer) As Decimal
        Dim dReturn As Decimal
        'calculates SOYD depreciation for one year

        'Prevent checks for divide by zeros....
        If iSOYDTotal = 0 Then Return 0

        dReturn = dAmount * CDec(iYear / iSOYDTotal)
        Return dReturn

    End Function
    ''' <summary>
    ''' The user rate is a percentage of the remaining balance. A rate of 25 on 800 gives 200.
    ''' </summary>
    Private Shared Function GetDepToolUD(ByVal dAmount As Decimal, ByVal dUDRate As Decimal) As Decimal
        Dim dRate As Decimal, dReturn As Decimal
        'User Define

        dRate = dUDRate / 100
        dReturn = dAmount * dRate
        Return dReturn

    End Function
#End Region


End Class
End Namespace
