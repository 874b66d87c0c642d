' Builds the rows of an account reference report in three sections: inventory adjustment pairings,
' mandatory account settings, and CCA schedule accounts. Each routine appends to the list the
' caller passes in and never clears it, so the order of the calls sets the order of the sections
' in the list. The inventory adjustment and CCA routines query the accounts tables through a data
' context. The mandatory routine reads the configured settings instead. Each row carries a section
' tag, two label columns (Col1, Col2) and the referenced account's number and description.
Imports System.Data.Linq.SqlClient
Imports System.Linq.Dynamic
Imports MELRAREN.utlMsg
Imports MELRAREN.utlCmn

Partial Friend Class utlRptLinq

#Region "GetReportData -- Group 6"

    ''' <summary>
    ''' Adds one INVADJ row for each account whose InventoryAdjustmentAccountID matches an existing
    ''' account. The inner join drops accounts whose ID matches none. Col1 and Col2 show the
    ''' adjustment account, with its number formatted, and AccountNumber shows the account that
    ''' points to it.
    ''' </summary>
    Private Shared Sub GetReportDataAccountReferenceInvAdj(lst As List(Of clsLinqAccountReference))
        Using db = glbConnections.Connection.CreateDataContext
            ' Sorting by the adjustment account number first groups every account that shares one
            ' adjustment account. Within a group, rows run by the account's own number.
            Dim qry = From objAccount As clsGXAccounts In db.Accounts
                      Join objInvAdjAccount As clsGXAccounts In db.Accounts On objAccount.InventoryAdjustmentAccountID Equals objInvAdjAccount.AccountID
                      Order By objInvAdjAccount.AccountNumber, objAccount.AccountNumber
                      Select New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.INVADJ,
                        .Col1 = mgrGXAccounts.GetFormattedAccountNumber(objInvAdjAccount.AccountNumber),
                        .Col2 = objInvAdjAccount.Description,
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    }
            ' ToList runs the query here, while the data context is still open. Enumerating the
            ' query after End Using would read from a disposed context.
            lst.AddRange(qry.ToList())
        End Using
    End Sub

    ''' <summary>
    ''' Adds up to eleven MANDATORY rows, one for each configured mandatory account, in the fixed
    ''' order written below. Any getter that returns Nothing adds no row, so the section can be
    ''' empty. Col1 is left blank and Col2 holds a localized label from GetString.
    ''' </summary>
    Private Shared Sub GetReportDataAccountReferenceMandatory(lst As List(Of clsLinqAccountReference))
        Using db = glbConnections.Connection.CreateDataContext
            ' This one variable is reused for every check. Each If relies on Assign both storing
            ' the getter's result in objAccount and returning it, because the row built inside
            ' reads objAccount's number and description.
            Dim objAccount As clsGXAccounts = Nothing
            ' Retained earnings is checked first. The list is not sorted afterward, so this order
            ' is the order the rows appear in.
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetRetainedEarningsAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(1758155058, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            ' The remaining blocks repeat the same pattern. Only the settings getter and the
            ' GetString label id change, so a new mandatory account needs one more block in the
            ' position where its row should appear.
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetCurrentEarningsAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(-98393029, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetCapitalGainsAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(722721488, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetCapitalLossAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(1616750708, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            ' The GST received and GST paid accounts are checked separately, so the report can
            ' list either one without the other.
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetGSTReceivedAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(-1869989755, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetGSTPaidAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(-813882995, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetAccountsReceivableAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(-721534297, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetAccountsPayableAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(-1740211080, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetDepreciationExpenseAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(-239212063, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            ' The PST blocks come last and follow the same rule. An unset PST account leaves no
            ' row and no gap.
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetPSTReceivedAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(813085821, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
            If Assign(objAccount, mgrGXMandatoryAccountSettings.Settings.GetPSTPaidAccount) IsNot Nothing Then
                lst.Add(New clsLinqAccountReference With _
                    {
                        .AccountSection = clsLinqAccountReference.enmSection.MANDATORY,
                        .Col1 = String.Empty,
                        .Col2 = GetString(-16432006, "", "", ""),
                        .AccountNumber = objAccount.AccountNumber,
                        .AccountDescription = objAccount.Description
                    })
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Adds CCA rows, up to two for each CCA schedule. One row is for its book value account and
    ''' one for its accumulated depreciation account, each added only when the stored account ID
    ''' matches an existing account. Col1 holds the schedule's class number and Col2 a localized
    ''' label naming the row type.
    ''' </summary>
    Private Shared Sub GetReportDataAccountReferenceCCA(lst As List(Of clsLinqAccountReference))
        Using db = glbConnections.Connection.CreateDataContext()
            ' These codes become RecordType and serve only as the last sort key. A value of 0 puts
            ' the book value row ahead of the accumulated depreciation row for the same schedule.
            Dim intBookValue As Integer = 0
            Dim intAccumulatedDepreciation As Integer = 1

            ' HasAssets is 1 when any capital asset references this schedule and 0 otherwise. It
            ' is computed per schedule so the later sort can group schedules with and without
            ' assets.
            Dim qry1 = db.CCASchedule.Join(db.Accounts, Function(objCCASchedule) objCCASchedule.BookValueAccountID, Function(objAccount) objAccount.AccountID,
                                           Function(objCCASchedule, objAccount) _
                                        New With {
                                        .ClassNumber = objCCASchedule.ClassNumber,
                                        .RecordType = intBookValue,
                                        .HasAssets = If(db.CapitalAssets.Any(Function(CA) CA.CCAScheduleID = objCCASchedule.CCAScheduleID), 1, 0),
                                        .Label = GetString(1752531135, "", "", ""),
                                        .AccountNumber = objAccount.AccountNumber,
                                        .Description = objAccount.Description
                                    })
            ' This query must project an anonymous type with exactly the same property names,
            ' types and order as qry1. Otherwise Concat cannot combine the two sequences.
            Dim qry2 = db.CCASchedule.Join(db.Accounts, Function(objCCASchedule) objCCASchedule.AccumulatedDepreciationAccountID, Function(objAccount) objAccount.AccountID,
                                           Function(objCCASchedule, objAccount) _
                                        New With {
                                        .ClassNumber = objCCASchedule.ClassNumber,
                                        .RecordType = intAccumulatedDepreciation,
                                        .HasAssets = If(db.CapitalAssets.Any(Function(CA) CA.CCAScheduleID = objCCASchedule.CCAScheduleID), 1, 0),
                                        .Label = GetString(2038260329, "", "", ""),
                                        .AccountNumber = objAccount.AccountNumber,
                                        .Description = objAccount.Description
                                    })

            ' Rows sort by class number converted to Double, then HasAssets, then RecordType. CDbl
            ' makes class 8 sort before class 10 by numeric value. For example, class 8 with
            ' assets gives (8,1,0) and (8,1,1), and class 10 without assets gives (10,0,0) and
            ' (10,0,1). The result is 8 book value, 8 accumulated depreciation, 10 book value, 10
            ' accumulated depreciation.
            lst.AddRange(qry1.Concat(qry2) _
            .OrderBy(Function(row) CDbl(row.ClassNumber)).ThenBy(Function(row) row.HasAssets).ThenBy(Function(row) row.RecordType) _
            .Select(Function(row) New clsLinqAccountReference With {
            .AccountSection = clsLinqAccountReference.enmSection.CCA, .Col1 = row.ClassNumber, .Col2 = row.Label,
            .AccountNumber = row.AccountNumber, .AccountDescription = row.Description}).ToList())
        End Using
    End Sub

#End Region

End Class
