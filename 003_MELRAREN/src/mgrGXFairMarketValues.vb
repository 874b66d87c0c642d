''' <summary>
''' Saves, loads and seeds fair market values for accounts and capital assets. Both update methods
''' sort each row by its RowID and value into an insert, a delete or an update, and all of it runs
''' in one transaction that is committed only once every row has been handled.
''' InitializeNewYearCheck finds the newest calendar year, and if that year has no values while the
''' year before has some, it asks the user and then calls InitializeNewYear. InitializeNewYear
''' copies each eligible item's latest old-year value into monthly rows and saves them through the
''' same update methods. GetFMVAccounts and GetFMVCapitalAssets decide which items are eligible.
''' </summary>
Friend Class mgrGXFairMarketValues

    ''' <summary>
    ''' A row whose Quantity times UnitValue is zero is never stored. A new row with 10 × 2.5 = 25
    ''' is inserted, and a new row with 0 × 3 is skipped. A stored row that drops to zero is
    ''' deleted, and any other stored row is updated. A failed validity check returns False before
    ''' Commit is reached, and an exception is recorded in glbError and also returns False.
    ''' </summary>
    Public Shared Function UpdateAccountFairMarketValuesList(lst As IEnumerable(Of clsGXAccountFairMarketValues)) As Boolean
        Try
            Using tran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                For Each obj As clsGXAccountFairMarketValues In lst
                    ' An empty RowID marks a row that has not been stored yet.
                    If obj.RowID.Length = 0 Then
                        If obj.Quantity * obj.UnitValue <> 0 Then
                            If Not obj.IsValidForInsert() Then Return False
                            prvGXAccountFairMarketValues.Insert(obj)
                        End If
                    ElseIf obj.Quantity * obj.UnitValue = 0 Then
                        If Not obj.IsValidForDelete() Then Return False
                        prvGXAccountFairMarketValues.Delete(obj)
                    Else
                        If Not obj.IsValidForUpdate() Then Return False
                        prvGXAccountFairMarketValues.Update(obj)
                    End If
                Next
                ' This line is reached only after every row in lst has passed its validity check
                ' and been written.
                tran.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' This follows the same insert, delete and update rules as the account version, but uses
    ''' TotalValue as the deciding amount. A new row with TotalValue 0 is skipped, and a stored row
    ''' with TotalValue 0 is deleted.
    ''' </summary>
    Public Shared Function UpdateCapitalAssetFairMarketValuesList(lst As IEnumerable(Of clsGXCapitalAssetFairMarketValues)) As Boolean
        Try
            Using tran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                For Each obj As clsGXCapitalAssetFairMarketValues In lst
                    If obj.RowID.Length = 0 Then
                        If obj.TotalValue <> 0 Then
                            If Not obj.IsValidForInsert() Then Return False
                            prvGXCapitalAssetFairMarketValues.Insert(obj)
                        End If
                    ElseIf obj.TotalValue = 0 Then
                        If Not obj.IsValidForDelete() Then Return False
                        prvGXCapitalAssetFairMarketValues.Delete(obj)
                    Else
                        If Not obj.IsValidForUpdate() Then Return False
                        prvGXCapitalAssetFairMarketValues.Update(obj)
                    End If
                Next
                tran.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    Public Shared Function GetAccountFairMarketValuesListByYear(intYear As Integer) As List(Of clsGXAccountFairMarketValues)
        Return prvGXAccountFairMarketValues.GetListByYear(intYear)
    End Function

    Public Shared Function GetCapitalAssetFairMarketValuesListByYear(intYear As Integer) As List(Of clsGXCapitalAssetFairMarketValues)
        Return prvGXCapitalAssetFairMarketValues.GetListByYear(intYear)
    End Function

    Public Shared Sub InitializeNewYearCheck()
        Dim lstYears As List(Of GARDENIA.AEListItemInteger) = mgrGXFiscalYears.GetDistinctCalendarYearsAsListItems()

        ' The check runs only when the list holds more than two distinct calendar years. The new
        ' year is the ID of the last item, so if that ID is N, values for N and N - 1 are read.
        If lstYears.Count > 2 Then
            Dim intNewYear As Integer = lstYears(lstYears.Count - 1).ID

            Dim lstAccountNew As List(Of clsGXAccountFairMarketValues) = prvGXAccountFairMarketValues.GetListByYear(intNewYear)
            Dim lstCapitalNew As List(Of clsGXCapitalAssetFairMarketValues) = prvGXCapitalAssetFairMarketValues.GetListByYear(intNewYear)

            ' Any existing account or capital asset row in the new year ends the check, so the
            ' user is not asked again once that year has values.
            If lstAccountNew.Count > 0 Or lstCapitalNew.Count > 0 Then Return

            Dim lstAccountOld As List(Of clsGXAccountFairMarketValues) = prvGXAccountFairMarketValues.GetListByYear(intNewYear - 1)
            Dim lstCapitalOld As List(Of clsGXCapitalAssetFairMarketValues) = prvGXCapitalAssetFairMarketValues.GetListByYear(intNewYear - 1)

            ' With no rows in the previous year there is nothing to copy, so no prompt is shown.
            If lstAccountOld.Count = 0 And lstCapitalOld.Count = 0 Then Return

            Dim strMsgCaption As String = utlMsg.GetString(-1743310307)
            Dim strMsgText As String = utlMsg.GetString(451680128)
            Dim msgChoices As String() = {utlMsg.GetString(1441070114), utlMsg.GetString(-1329226305)}
            Dim NewYearAnswer As Integer?

            NewYearAnswer = utlMsg.ShowMessageCustom(strMsgCaption, strMsgText, utlMsg.MessageIcons.Question, msgChoices)

            ' Only an answer of 0 seeds the year. A Nothing answer makes the nullable comparison
            ' not true, so nothing is created.
            If NewYearAnswer = 0 Then
                InitializeNewYear(intNewYear, lstAccountOld, lstCapitalOld)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the new year's rows from the old year's latest values and saves accounts first, then
    ''' capital assets. It returns False as soon as either save fails. Each seeded row starts with
    ''' an empty RowID, so it goes down the insert path, and rows with a zero amount are dropped
    ''' there.
    ''' </summary>
    Private Shared Function InitializeNewYear(intNewYear As Integer, lstAccountOld As List(Of clsGXAccountFairMarketValues), lstCapitalOld As List(Of clsGXCapitalAssetFairMarketValues)) As Boolean
        Dim intNumMonths As Integer
        ' Values are stored per calendar month in every view: quarterly shows months 3, 6, 9 and
        ' 12, annual month 12, so each view seeds all twelve. If the view matches none of these
        ' cases, intNumMonths stays 0 and no rows are created.
        Select Case mgrGXPreferences.Settings().FairMarketValueView
            Case mgrGXStatic.genmFairMarketValueView.Monthly, mgrGXStatic.genmFairMarketValueView.Quarterly, mgrGXStatic.genmFairMarketValueView.Annually
                intNumMonths = 12
        End Select

        'create account fmvs for new year
        Dim lstAccountFMVsNew As New List(Of clsGXAccountFairMarketValues)

        ' Old-year accounts that are no longer in this dictionary are not carried forward.
        Dim dcAccounts As Dictionary(Of String, clsGXAccounts) = GetFMVAccounts()

        ' Distinct makes each account seed once. An account with twelve old rows produces a single
        ' pass and twelve new rows, not 144.
        For Each strAccountID As String In (From fmv As clsGXAccountFairMarketValues In lstAccountOld Select fmv.AccountID).Distinct()
            If dcAccounts.ContainsKey(strAccountID) Then
                'select last month from old year
                Dim fmvLast As clsGXAccountFairMarketValues = (From fmv As clsGXAccountFairMarketValues In lstAccountOld Where fmv.AccountID = strAccountID Order By fmv.Year Descending, fmv.Month Descending).FirstOrDefault()

                'create new fmvs with same values as last month for all months of the new year
                For i = 1 To intNumMonths
                    ' Months run from 1 to intNumMonths, each holding the latest Quantity and
                    ' UnitValue from the old year.
                    Dim objFMV As New clsGXAccountFairMarketValues()
                    objFMV.AccountID = strAccountID
                    objFMV.Year = intNewYear
                    objFMV.Month = i
                    ' fmvLast always exists, because strAccountID was drawn from lstAccountOld
                    ' itself.
                    objFMV.Quantity = fmvLast.Quantity
                    objFMV.UnitValue = fmvLast.UnitValue
                    lstAccountFMVsNew.Add(objFMV)
                Next
            End If
        Next

        ' A failure here stops the method before any capital asset rows are built.
        If Not mgrGXFairMarketValues.UpdateAccountFairMarketValuesList(lstAccountFMVsNew) Then
            Return False
        End If

        'create capital asset fmvs for new year
        Dim lstCapitalFMVsNew As New List(Of clsGXCapitalAssetFairMarketValues)

        ' Only capital assets returned as available for sale are seeded.
        Dim dcCapitalAssets As Dictionary(Of String, clsGXCapitalAssets) = GetFMVCapitalAssets()

        ' Each capital asset is seeded once, from its row with the highest year and month in the
        ' old data.
        For Each strCapitalAssetID As String In (From fmv As clsGXCapitalAssetFairMarketValues In lstCapitalOld Select fmv.CapitalAssetID).Distinct()
            If dcCapitalAssets.ContainsKey(strCapitalAssetID) Then
                'select last month from old year
                Dim fmvLast As clsGXCapitalAssetFairMarketValues = (From fmv As clsGXCapitalAssetFairMarketValues In lstCapitalOld Where fmv.CapitalAssetID = strCapitalAssetID Order By fmv.Year Descending, fmv.Month Descending).FirstOrDefault()

                'create new fmvs with same values as last month for all months of the new year
                For i = 1 To intNumMonths
                    Dim objFMV As New clsGXCapitalAssetFairMarketValues()
                    objFMV.CapitalAssetID = strCapitalAssetID
                    objFMV.Year = intNewYear
                    objFMV.Month = i
                    ' Every month of the new year gets the same TotalValue as the asset's latest
                    ' old-year month.
                    objFMV.TotalValue = fmvLast.TotalValue
                    lstCapitalFMVsNew.Add(objFMV)
                Next
            End If
        Next

        ' Account rows saved above stay saved even if this call returns False, because each list
        ' uses its own transaction.
        If Not mgrGXFairMarketValues.UpdateCapitalAssetFairMarketValuesList(lstCapitalFMVsNew) Then
            Return False
        End If

        Return True
    End Function

    Public Shared Function GetFMVAccounts() As Dictionary(Of String, clsGXAccounts)
        ' ToDictionary keys accounts by AccountID and would throw on a duplicate AccountID.
        Dim dc As Dictionary(Of String, clsGXAccounts) = mgrGXAccounts.GetAccountsByType("A", True).ToDictionary(Function(A) A.AccountID, Function(A) A)

        'remove Accounts we don't want in the grid
        Dim MASettings As clsGXMandatoryAccountSettings = mgrGXMandatoryAccountSettings.Settings()
        ' Accounts named in the mandatory and payroll settings are taken out, so they are never
        ' offered or seeded.
        If dc.ContainsKey(MASettings.PSTPaidAccountID) Then dc.Remove(MASettings.PSTPaidAccountID)
        If dc.ContainsKey(MASettings.GSTPaidAccountID) Then dc.Remove(MASettings.GSTPaidAccountID)
        If dc.ContainsKey(MASettings.AccountsReceivableAccountID) Then dc.Remove(MASettings.AccountsReceivableAccountID)
        MASettings = Nothing

        Dim PayrollSettings As clsGXPayrollSettings = mgrGXPayrollSettings.Settings()
        If dc.ContainsKey(PayrollSettings.AdvancesAccountID) Then dc.Remove(PayrollSettings.AdvancesAccountID)
        PayrollSettings = Nothing

        Return dc
    End Function

    ''' <summary>
    ''' This simply passes through mgrGXCapitalAssets.GetAvailableForSale, so it shares that
    ''' method's rules.
    ''' </summary>
    Public Shared Function GetFMVCapitalAssets() As Dictionary(Of String, clsGXCapitalAssets)
        Return mgrGXCapitalAssets.GetAvailableForSale()
    End Function

End Class
