''' <summary>
''' Serves the preferences record and keeps it in step with the database. Both paths of
''' UpdatePreferences go through UpdatePrivate, which writes the object and then stores it as the
''' current record. GetDefaultDate picks a date inside the current fiscal year, and AllFeaturesShown
''' sums up the feature flags.
''' </summary>
Friend Class mgrGXPreferences

    Public Shared Function Settings() As clsGXPreferences
        Return prvGXPreferences.GetRecord
    End Function

    Public Shared Sub Refresh()
        prvGXPreferences.ResetRecord()
    End Sub

    ''' <summary>
    ''' Pass blnAlreadyInTransaction as True when the caller has already opened a transaction. No
    ''' transaction is then created or committed here.
    ''' </summary>
    Public Shared Function UpdatePreferences(obj As clsGXPreferences, Optional ByVal blnAlreadyInTransaction As Boolean = False) As Boolean
        Try
            If blnAlreadyInTransaction Then
                If UpdatePrivate(obj) = False Then
                    Return False
                End If
            Else
                Using con As clsDbTransaction = glbConnections.Connection.CreateTransaction
                    If UpdatePrivate(obj) = False Then
                        Return False
                    End If
                    con.Commit()
                End Using
            End If
        Catch ex As Exception
            Call glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    Private Shared Function UpdatePrivate(obj As clsGXPreferences) As Boolean
        If obj.IsValidForUpdate = False Then
            Return False
        End If

        prvGXPreferences.Update(obj)
        ' The object is stored only after Update returns, so a write that throws leaves the held
        ' record unchanged.
        prvGXPreferences.SetRecord(obj)

        Return True
    End Function

    Public Shared Function GetDefaultDate(strSource As String) As Date

        Dim objFiscal As clsGXFiscalYears
        objFiscal = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
        Dim dtResult As Date = glbConstants.cndtEmptyDate

        ' The last entered date is used only when preferences ask for it and strSource is not
        ' "PS". If it is not used, or comes back as the empty-date constant, the current date and
        ' time is used instead.
        If (Settings.DefaultDate = mgrGXStatic.genmDefaultDate.UseLastEnteredDate) And strSource <> "PS" Then
            dtResult = prvGXTransactions.GetLastEnteredDate
        End If

        If dtResult = glbConstants.cndtEmptyDate Then
            dtResult = Now()
        End If

        ' The result is then clamped to the fiscal year. For example, a date two days past
        ' FiscalYearEnd becomes FiscalYearEnd.
        If dtResult < objFiscal.FiscalYearBegin Then
            dtResult = objFiscal.FiscalYearBegin
        End If

        If dtResult > objFiscal.FiscalYearEnd Then
            dtResult = objFiscal.FiscalYearEnd
        End If

        Return dtResult
    End Function

    Public Shared Function AllFeaturesShown() As Boolean
        Dim blnFeaturesOn As Boolean = True

        With Settings()
            ' Returns True only when every flag listed here is on; a single False flag gives
            ' False.
            If ((.ShowAssetDepreciation = False) _
            OrElse (.ShowBankRec = False) _
            OrElse (.ShowBenchmarking = False) _
            OrElse (.ShowBudget = False) _
            OrElse (.ShowCapitalAssets = False) _
            OrElse (.ShowCashflow = False) _
            OrElse (.ShowCheques = False) _
            OrElse (.ShowStatements = False) _
            OrElse (.ShowPSA = False) _
            OrElse (.ShowPOS = False) _
            OrElse (.ShowOptMandInventory = False) _
            OrElse (.ShowLoanCalculator = False) _
            OrElse (.ShowDataExport = False) _
            OrElse (.ShowDataImport = False) _
            OrElse (.ShowDetailedInventory = False) _
            OrElse (.ShowEnterprises = False) _
            OrElse (.ShowFMV = False) _
            OrElse (.ShowCapitalAssets = False)) Then
                blnFeaturesOn = False
            End If
        End With

        Return blnFeaturesOn
    End Function

End Class
