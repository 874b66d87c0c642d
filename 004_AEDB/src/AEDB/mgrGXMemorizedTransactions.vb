' Reads and writes memorized transactions and their detail lines through
' prvGXMemorizedTransactions and prvGXMemorizedTransactionDetails. A transaction counts as a
' duplicate when its TransactionName and ScreenEnteredWith pair already exists, and inserting such
' a pair replaces the old entry in the same transaction. Writes validate, write and commit only at
' the end, record exceptions through glbError and return False on any failure.
Namespace AEDB
    Friend Class mgrGXMemorizedTransactions

        Public Shared Function GetByKey(strMemorizedTransactionID As String) As clsGXMemorizedTransactions
            Return prvGXMemorizedTransactions.GetByKey(strMemorizedTransactionID)
        End Function

        Public Shared Function GetDetailsByKey(strMemorizedTransactionID As String) As List(Of clsGXMemorizedTransactionDetails)
            Return prvGXMemorizedTransactionDetails.GetListByMemorizedTransactionID(strMemorizedTransactionID)
        End Function

        Public Shared Function GetDetailsDictionaryByKey(strMemorizedTransactionID As String) As Dictionary(Of Integer, clsGXMemorizedTransactionDetails)
            Dim dic As New Dictionary(Of Integer, clsGXMemorizedTransactionDetails)
            For Each obj In GetDetailsByKey(strMemorizedTransactionID)
                ' Details are keyed by SortOrder, so two details with the same SortOrder make
                ' Dictionary.Add throw ArgumentException.
                dic.Add(obj.SortOrder, obj)
            Next
            Return dic
        End Function

        Public Shared Function GetListByScreenEnteredWith(strScreenEnteredWith As String) As List(Of clsGXMemorizedTransactions)
            Return prvGXMemorizedTransactions.GetListByScreenEnteredWith(strScreenEnteredWith)
        End Function

        Public Shared Function DuplicateExists(obj As clsGXMemorizedTransactions) As Boolean
            ' Uses the same name-and-screen lookup as InsertMemorizedTransaction, so True means an
            ' insert would replace an existing entry.
            If prvGXMemorizedTransactions.GetByTransactionNameScreenEnteredWith(obj.TransactionName, obj.ScreenEnteredWith) Is Nothing Then
                'did not find anything, ok to insert
                Return False
            End If
            Return True
        End Function

        Public Shared Function InsertMemorizedTransaction(obj As clsGXMemorizedTransactions, lstDetails As List(Of clsGXMemorizedTransactionDetails)) As Boolean
            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    Dim objTemp As clsGXMemorizedTransactions
                    ' The existing entry is deleted before the new header is inserted; if its
                    ' delete validation fails, the method returns before any insert or Commit.
                    objTemp = prvGXMemorizedTransactions.GetByTransactionNameScreenEnteredWith(obj.TransactionName, obj.ScreenEnteredWith)
                    'delete any existing one for name and screen combo
                    If Not (objTemp Is Nothing) Then
                        If objTemp.IsValidForDelete() = False Then
                            Return False
                        End If
                        prvGXMemorizedTransactions.Delete(objTemp)
                    End If
                    If obj.IsValidForInsert() = False Then
                        Return False
                    End If
                    prvGXMemorizedTransactions.Insert(obj)
                    ' Each detail is stamped with the MemorizedTransactionID read from obj after
                    ' Insert, then validated and inserted in list order. One invalid detail
                    ' returns False before Commit, and an empty list stores the header alone.
                    For Each objDetail In lstDetails
                        objDetail.MemorizedTransactionID = obj.MemorizedTransactionID
                        If objDetail.IsValidForInsert() = False Then
                            Return False
                        End If
                        prvGXMemorizedTransactionDetails.Insert(objDetail)
                    Next
                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True
        End Function

        Public Shared Function UpdateMemorizedTransaction(obj As clsGXMemorizedTransactions) As Boolean
            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    If obj.IsValidForUpdate() = False Then
                        Return False
                    End If
                    prvGXMemorizedTransactions.Update(obj)
                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True
        End Function
        Public Shared Function DeleteMemorizedTransaction(obj As clsGXMemorizedTransactions) As Boolean
            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    If obj.IsValidForDelete() = False Then
                        Return False
                    End If
                    ' Only the header row is deleted by this method; detail lines are not touched
                    ' here.
                    prvGXMemorizedTransactions.Delete(obj)
                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True
        End Function

        Public Shared Function GetListContainingAccount(strAccountID As String) As List(Of clsGXMemorizedTransactions)
            Return prvGXMemorizedTransactions.GetListContainingAccount(strAccountID)
        End Function

    End Class
End Namespace
