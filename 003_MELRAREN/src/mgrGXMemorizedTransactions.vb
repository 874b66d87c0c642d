''' <summary>
''' Exposes shared entry points for memorized transactions and their detail rows. Reads go straight
''' to the prvGXMemorizedTransactions and prvGXMemorizedTransactionDetails classes. Each write opens
''' a database transaction from glbConnections, checks the object's IsValidFor method and commits
''' only when every step succeeds. Validation failures and exceptions both come back as False, and
''' exceptions are also recorded through glbError.
''' </summary>
Friend Class mgrGXMemorizedTransactions

	Public Shared Function GetByKey(strMemorizedTransactionID As String) As clsGXMemorizedTransactions
		Return prvGXMemorizedTransactions.GetByKey(strMemorizedTransactionID)
	End Function

	Public Shared Function GetDetailsByKey(strMemorizedTransactionID As String) As List(Of clsGXMemorizedTransactionDetails)
		Return prvGXMemorizedTransactionDetails.GetListByMemorizedTransactionID(strMemorizedTransactionID)
	End Function

	Public Shared Function GetDetailsDictionaryByKey(strMemorizedTransactionID As String) As Dictionary(Of Integer, clsGXMemorizedTransactionDetails)
		' The dictionary is keyed by SortOrder, so two details with the same SortOrder make Add
		' throw, and no dictionary is returned.
		Dim dict As New Dictionary(Of Integer, clsGXMemorizedTransactionDetails)
		For Each obj As clsGXMemorizedTransactionDetails In GetDetailsByKey(strMemorizedTransactionID)
			dict.Add(obj.SortOrder, obj)
		Next obj
		Return dict
	End Function

	Public Shared Function GetListByScreenEnteredWith(strScreenEnteredWith As String) As List(Of clsGXMemorizedTransactions)
		Return prvGXMemorizedTransactions.GetListByScreenEnteredWith(strScreenEnteredWith)
	End Function

	Public Shared Function DuplicateExists(obj As clsGXMemorizedTransactions) As Boolean
		' A duplicate means a record with the same TransactionName and ScreenEnteredWith. IDs are
		' not compared, so a record that is already saved counts as its own duplicate.
		Dim objDuplicate As clsGXMemorizedTransactions = prvGXMemorizedTransactions.GetByTransactionNameScreenEnteredWith(obj.TransactionName, obj.ScreenEnteredWith)
		If objDuplicate Is Nothing Then
			Return False
		Else
			Return True
		End If
	End Function

	Public Shared Function InsertMemorizedTransaction(obj As clsGXMemorizedTransactions, lstDetails As List(Of clsGXMemorizedTransactionDetails)) As Boolean
		Try
			Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
				' only delete the main record
				Dim objDelete As clsGXMemorizedTransactions = prvGXMemorizedTransactions.GetByTransactionNameScreenEnteredWith(obj.TransactionName, obj.ScreenEnteredWith)
				' A saved record with the same name and screen is deleted inside the same database
				' transaction before the new header is inserted, so the new record replaces it.
				If objDelete IsNot Nothing Then
					If Not objDelete.IsValidForDelete Then
						' Returning here leaves the Using block before Commit is reached.
						Return False
					Else : prvGXMemorizedTransactions.Delete(objDelete)
					End If
				End If

				If Not obj.IsValidForInsert Then Return False Else prvGXMemorizedTransactions.Insert(obj)
				' insert the details
				For Each objDetail As clsGXMemorizedTransactionDetails In lstDetails
					' Each detail takes the header's MemorizedTransactionID as it stands after
					' Insert(obj), which links the detail to the new header.
					objDetail.MemorizedTransactionID = obj.MemorizedTransactionID
					' If a detail fails validation, the method returns False before Commit, even
					' when the delete, the header insert and earlier details have already run.
					If Not objDetail.IsValidForInsert Then Return False Else prvGXMemorizedTransactionDetails.Insert(objDetail)
				Next objDetail
				' Commit the transaction if everything worked.
				objTransaction.Commit()
			End Using
		Catch objException As Exception
			' The exception is logged with fixed placeholder arguments, and the caller only sees
			' False.
			glbError.SetError(objException, -1, "", "", "")
			Return False
		End Try
		Return True
	End Function

	Public Shared Function UpdateMemorizedTransaction(obj As clsGXMemorizedTransactions) As Boolean
		Try
			Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
				' A failed validation returns False without an error being logged, so callers
				' cannot tell it apart from a caught exception by the result alone.
				If Not obj.IsValidForUpdate Then Return False Else prvGXMemorizedTransactions.Update(obj)
				' Commit the transaction if everything worked.
				objTransaction.Commit()
			End Using
		Catch objException As Exception
			glbError.SetError(objException, -1, "", "", "")
			Return False
		End Try
		Return True
	End Function

	Public Shared Function DeleteMemorizedTransaction(obj As clsGXMemorizedTransactions) As Boolean
		Try
			Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
				If Not obj.IsValidForDelete Then Return False Else prvGXMemorizedTransactions.Delete(obj)
				' Commit the transaction if everything worked.
				objTransaction.Commit()
			End Using
		Catch objException As Exception
			glbError.SetError(objException, -1, "", "", "")
			Return False
		End Try
		Return True
	End Function

	Public Shared Function GetListContainingAccount(strAccountID As String) As List(Of clsGXMemorizedTransactions)
		' The account lookup happens entirely in the data class, and the list comes back
		' unchanged.
		Return prvGXMemorizedTransactions.GetListContainingAccount(strAccountID)
	End Function

End Class
