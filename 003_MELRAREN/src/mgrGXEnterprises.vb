''' <summary>
''' Wraps the enterprise and enterprise-split data providers in shared methods. Reads pass straight
''' through to the providers. Each write opens a transaction on the global connection, validates the
''' object, calls the provider and commits. An exception is sent to glbError and gives False. Delete
''' and merge first remove the enterprise's splits and report-filter links before removing the
''' enterprise itself, and merge can first move split percentages onto another enterprise.
''' </summary>
Friend Class mgrGXEnterprises

    Public Shared Function GetListAll() As List(Of clsGXEnterprises)
        Return prvGXEnterprises.GetListAll
    End Function
    Public Shared Function GetListActive() As List(Of clsGXEnterprises)
        Return prvGXEnterprises.GetListActive
    End Function

    ''' <summary>
    ''' Builds one list item per active enterprise from its EnterpriseID and Description, in the
    ''' order the provider returns them.
    ''' </summary>
    Public Shared Function GetActiveAsListItems() As List(Of GARDENIA.AEListItemString)
        Dim lstEnterprise As New List(Of GARDENIA.AEListItemString)
        For Each objEnterprise In prvGXEnterprises.GetListActive
            lstEnterprise.Add(New GARDENIA.AEListItemString(objEnterprise.EnterpriseID, objEnterprise.Description))
        Next
        Return lstEnterprise
    End Function

    Public Shared Function GetCountAll() As Integer
        Return prvGXEnterprises.CountAll
    End Function

    Public Shared Function GetSplitsListForAccountID(strAccountID As String) As List(Of clsGXEnterpriseSplits)
        Return prvGXEnterpriseSplits.GetListByAccountID(strAccountID)
    End Function

    Public Shared Function GetSplitsAll() As Dictionary(Of String, clsGXEnterpriseSplits)
        Return prvGXEnterpriseSplits.GetDictionaryAll
    End Function

    Public Shared Function GetSplitCountByEnterpriseID(strEnterpriseID As String) As Integer
        Return prvGXEnterpriseSplits.CountByEnterpriseID(strEnterpriseID)
    End Function

    Public Shared Function InsertEnterprise(ByRef obj As clsGXEnterprises) As Boolean
        Try
            ' Validation runs inside the transaction, so a failed check returns False through the
            ' Using block without ever reaching Commit.
            Using tran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                If Not obj.IsValidForInsert() Then
                    Return False
                End If
                prvGXEnterprises.Insert(obj)
                tran.Commit()
            End Using

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Public Shared Function UpdateEnterprise(ByRef obj As clsGXEnterprises) As Boolean
        Try
            Using tran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                If Not obj.IsValidForUpdate() Then
                    Return False
                End If
                prvGXEnterprises.Update(obj)
                tran.Commit()
            End Using

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Public Shared Function DeleteEnterprise(ByRef obj As clsGXEnterprises) As Boolean
        Try
            Using tran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                ' The dependent split and report-filter rows are deleted before IsValidForDelete
                ' is checked. If that check fails, the early return skips Commit, so these deletes
                ' are not committed here.
                prvGXEnterpriseSplits.DeleteByEnterpriseID(obj.EnterpriseID)
                prvGXReportFilterEnterprises.DeleteByEnterpriseID(obj.EnterpriseID)
                If Not obj.IsValidForDelete() Then
                    Return False
                End If
                prvGXEnterprises.Delete(obj)
                tran.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Public Shared Function MergeEnterprises(obj As clsGXEnterprises, Optional strEntpriseIDToAllocateTo As String = "") As Boolean
        Try
            Using tran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                ' The default empty string means no reallocation, and the enterprise's splits are
                ' simply deleted. Any other value first moves the percentages across, and a failed
                ' move aborts before anything is committed.
                If strEntpriseIDToAllocateTo <> String.Empty Then
                    If Not ReAllocateEnterpriseSplits(obj.EnterpriseID, strEntpriseIDToAllocateTo) Then Return False
                End If
                prvGXEnterpriseSplits.DeleteByEnterpriseID(obj.EnterpriseID)
                prvGXReportFilterEnterprises.DeleteByEnterpriseID(obj.EnterpriseID)
                If Not obj.IsValidForDelete() Then
                    Return False
                End If
                prvGXEnterprises.Delete(obj)
                tran.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Moves each split of the source enterprise onto the target enterprise for the same account.
    ''' It looks for an existing target split under the key "AccountID,TargetID" in that account's
    ''' splits. Example: account A holds source 30 and target 20, so the target becomes 50 and the
    ''' source becomes 0. If the target had no split on A, a new 30 split is inserted. Any
    ''' validation failure or exception returns False part-way through, after earlier updates have
    ''' run in the caller's still-uncommitted transaction. Unlike the public methods, exceptions
    ''' here are not reported to glbError.
    ''' </summary>
    Private Shared Function ReAllocateEnterpriseSplits(strEnterpriseIDFrom As String, strEnterpriseIDTo As String) As Boolean
        ' Take the current with strEnterpriseIDFrom and apply to strEnterpriseIDTo
        Try
            Dim objEnterpriseTo As clsGXEnterpriseSplits = Nothing
            Dim dicEnterpriseFrom As Dictionary(Of String, clsGXEnterpriseSplits) = prvGXEnterpriseSplits.GetDictionaryByEnterpriseID(strEnterpriseIDFrom)
            For Each objEnterpriseFrom In dicEnterpriseFrom.Values
                Dim dicEnterpriseTo As Dictionary(Of String, clsGXEnterpriseSplits) = prvGXEnterpriseSplits.GetDictionaryByAccountID(objEnterpriseFrom.AccountID)
                Dim strKey As String = objEnterpriseFrom.AccountID & "," & strEnterpriseIDTo
                If dicEnterpriseTo.ContainsKey(strKey) Then
                    objEnterpriseTo = dicEnterpriseTo(strKey)
                    objEnterpriseTo.Percent += objEnterpriseFrom.Percent
                    If Not objEnterpriseTo.IsValidForUpdate Then
                        Return False
                    End If
                    prvGXEnterpriseSplits.Update(objEnterpriseTo)
                Else
                    objEnterpriseTo = New clsGXEnterpriseSplits
                    objEnterpriseTo.AccountID = objEnterpriseFrom.AccountID
                    objEnterpriseTo.EnterpriseID = strEnterpriseIDTo
                    objEnterpriseTo.Percent = objEnterpriseFrom.Percent
                    If Not objEnterpriseTo.IsValidForInsert Then
                        Return False
                    End If

                    prvGXEnterpriseSplits.Insert(objEnterpriseTo)
                End If

                ' Zeroing the source keeps each account's total percentage unchanged, and
                ' MergeEnterprises deletes these rows right afterwards.
                objEnterpriseFrom.Percent = 0
                If Not objEnterpriseFrom.IsValidForUpdate Then
                    Return False
                End If
                prvGXEnterpriseSplits.Update(objEnterpriseFrom)
            Next
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    Public Shared Function HasNonZeroSplits(strEnterpriseID As String) As Boolean
        ' True when the provider counts at least one split for this enterprise, going by the
        ' provider's non-zero count.
        Return prvGXEnterpriseSplits.CountByNonZero(strEnterpriseID) > 0
    End Function

    Public Shared Function GetListByEnterpriseIDs(lst As List(Of String)) As List(Of clsGXEnterprises)
        ' An empty list returns an empty result without querying, which avoids building an "in ()"
        ' clause that SQL would reject.
        If lst.Count = 0 Then
            Return New List(Of clsGXEnterprises)
        End If
        ' The IDs are formatted by utlData.DbStringList into the values of an SQL in-clause, and
        ' the second argument is passed as an empty string.
        Return prvGXEnterprises.GetList("EnterpriseID in (" & utlData.DbStringList(lst) & ") ", "")
    End Function

    ' Analyst Payroll functions
    Public Shared Function GetRptEnterpriseNoList() As List(Of clsGXEnterprises)
        ' Copies every enterprise, active or not, into a new list for the payroll report.
        Dim lstEnterprise As New List(Of clsGXEnterprises)
        For Each objEnterprise In prvGXEnterprises.GetListAll
            lstEnterprise.Add(objEnterprise)
        Next
        Return lstEnterprise
    End Function

End Class
