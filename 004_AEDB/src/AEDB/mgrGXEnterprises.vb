' Routes enterprise and enterprise-split requests to the prvGXEnterprises, prvGXEnterpriseSplits
' and prvGXReportFilterEnterprises providers. Read methods pass straight through. Each write opens
' a transaction from glbConnections, checks the object's IsValidFor rule, writes, and commits only
' at the very end, so an early Return False or an exception leaves the work uncommitted. Deleting
' and merging remove an enterprise's splits and report-filter rows before the enterprise row, and
' merging can first move its split percentages onto another enterprise.
Namespace AEDB
    Friend Class mgrGXEnterprises

        Public Shared Function GetListAll() As List(Of clsGXEnterprises)
            Return prvGXEnterprises.GetListAll()
        End Function

        Public Shared Function GetListActive() As List(Of clsGXEnterprises)
            Return prvGXEnterprises.GetListActive()
        End Function

        Public Shared Function GetCountAll() As Integer
            Return prvGXEnterprises.CountAll()
        End Function

        Public Shared Function GetSplitsListForAccountID(strAccountID As String) As List(Of clsGXEnterpriseSplits)
            Return prvGXEnterpriseSplits.GetListByAccountID(strAccountID)
        End Function

        Public Shared Function GetSplitsAll() As Dictionary(Of String, clsGXEnterpriseSplits)
            Return prvGXEnterpriseSplits.GetDictionaryAll()
        End Function

        Public Shared Function GetSplitCountByEnterpriseID(strEnterpriseID As String) As Integer
            Return prvGXEnterpriseSplits.CountByEnterpriseID(strEnterpriseID)
        End Function

        ''' <summary>
        ''' Validation runs inside the open transaction; a False from IsValidForInsert returns
        ''' before Commit, so nothing is written.
        ''' </summary>
        Public Shared Function InsertEnterprise(ByRef obj As clsGXEnterprises) As Boolean
            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    If obj.IsValidForInsert() = False Then
                        Return False
                    End If
                    prvGXEnterprises.Insert(obj)
                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                ' The exception is recorded in glbError and the caller only sees False, so the
                ' reason is available only through glbError.
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True
        End Function

        Public Shared Function UpdateEnterprise(ByRef obj As clsGXEnterprises) As Boolean
            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    If obj.IsValidForUpdate() = False Then
                        Return False
                    End If
                    prvGXEnterprises.Update(obj)
                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True
        End Function

        Public Shared Function DeleteEnterprise(ByRef obj As clsGXEnterprises) As Boolean
            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    ' Split and report-filter rows are deleted before the validity check; if
                    ' IsValidForDelete then fails, the Return skips Commit, so these deletions are
                    ' not committed either.
                    prvGXEnterpriseSplits.DeleteByEnterpriseID(obj.EnterpriseID)
                    prvGXReportFilterEnterprises.DeleteByEnterpriseID(obj.EnterpriseID)
                    If obj.IsValidForDelete() = False Then
                        Return False
                    End If
                    prvGXEnterprises.Delete(obj)
                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Works like DeleteEnterprise, but when a target ID is given the split percentages are
        ''' first moved to that enterprise inside the same transaction; the default empty string
        ''' skips reallocation.
        ''' </summary>
        Public Shared Function MergeEnterprises(obj As clsGXEnterprises, Optional strEntpriseIDToAllocateTo As String = "") As Boolean

            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()

                    ' A failed reallocation returns before any delete or Commit, so nothing from
                    ' this merge is committed.
                    If strEntpriseIDToAllocateTo <> String.Empty AndAlso ReAllocateEnterpriseSplits(obj.EnterpriseID, strEntpriseIDToAllocateTo) = False Then Return False

                    prvGXEnterpriseSplits.DeleteByEnterpriseID(obj.EnterpriseID)
                    prvGXReportFilterEnterprises.DeleteByEnterpriseID(obj.EnterpriseID)

                    If obj.IsValidForDelete() = False Then
                        Return False
                    End If
                    prvGXEnterprises.Delete(obj)
                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Moves each split of one enterprise onto another, account by account, inside the caller's
        ''' transaction since it opens none itself. For each source split it loads all splits of
        ''' that account and looks for the target under the key "AccountID,EnterpriseID". Example:
        ''' account A with 40 on the source and 10 on the target leaves 50 on the target and 0 on
        ''' the source; with no target split, a new one with 40 is inserted.
        ''' </summary>
        Private Shared Function ReAllocateEnterpriseSplits(strEnterpriseIDFrom As String, strEnterpriseIDTo As String) As Boolean

            Dim dicSplitFrom As Dictionary(Of String, clsGXEnterpriseSplits)
            Dim dicSplitTo As Dictionary(Of String, clsGXEnterpriseSplits)
            Dim objSplitTo As clsGXEnterpriseSplits = Nothing
            Dim strNewKeyValue As String

            Try
                dicSplitFrom = prvGXEnterpriseSplits.GetDictionaryByEnterpriseID(strEnterpriseIDFrom)

                For Each objSplitFrom In dicSplitFrom.Values
                    dicSplitTo = prvGXEnterpriseSplits.GetDictionaryByAccountID(objSplitFrom.AccountID)
                    strNewKeyValue = objSplitFrom.AccountID & "," & strEnterpriseIDTo

                    If dicSplitTo.ContainsKey(strNewKeyValue) Then
                        objSplitTo = dicSplitTo.Item(strNewKeyValue)
                        With objSplitTo
                            .Percent += objSplitFrom.Percent
                        End With

                        If objSplitTo.IsValidForUpdate() = False Then
                            Return False
                        End If
                        prvGXEnterpriseSplits.Update(objSplitTo)
                    Else
                        objSplitTo = New clsGXEnterpriseSplits
                        objSplitTo.AccountID = objSplitFrom.AccountID
                        objSplitTo.EnterpriseID = strEnterpriseIDTo
                        objSplitTo.Percent = objSplitFrom.Percent

                        If objSplitTo.IsValidForInsert() = False Then
                            Return False
                        End If
                        prvGXEnterpriseSplits.Insert(objSplitTo)
                    End If

                    ' Zeroing the source keeps the account's total percent unchanged, since the
                    ' target gained exactly this amount; MergeEnterprises deletes these source
                    ' rows right afterwards.
                    objSplitFrom.Percent = 0

                    If objSplitFrom.IsValidForUpdate() = False Then
                        Return False
                    End If
                    prvGXEnterpriseSplits.Update(objSplitFrom)
                Next
            Catch ex As Exception
                ' Unlike the public methods, this catch does not record the exception in glbError;
                ' the caller only receives False.
                Return False
            End Try
            Return True
        End Function

        Public Shared Function HasNonZeroSplits(strEnterpriseID As String) As Boolean
            Return prvGXEnterpriseSplits.CountByNonZero(strEnterpriseID) > 0
        End Function

        Public Shared Function GetListByEnterpriseIDs(lst As List(Of String)) As List(Of clsGXEnterprises)
            ' An empty list returns an empty result without a query, since the filter would
            ' otherwise contain an empty IN () list.
            If lst.Count = 0 Then Return New List(Of clsGXEnterprises)
            Dim strFilter As String = "EnterpriseID in (" & utlData.DbStringList(lst) & ") "
            Return prvGXEnterprises.GetList(strFilter, "")
        End Function

        ''' <summary>
        ''' Returns a new list holding the same enterprise objects as GetListAll, so callers can add
        ''' or remove entries without changing the list the provider returned.
        ''' </summary>
        Public Shared Function GetRptEnterpriseNoList() As List(Of clsGXEnterprises)
            Dim lst As New List(Of clsGXEnterprises)
            For Each obj In prvGXEnterprises.GetListAll()
                lst.Add(obj)
            Next
            Return lst
        End Function


    End Class
End Namespace
