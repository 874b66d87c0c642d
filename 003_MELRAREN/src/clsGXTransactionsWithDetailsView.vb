''' <summary>
''' Pairs one transaction with one of its details for a combined view, and answers whether the
''' transaction is a reversal and whether the reversed detail was cleared on bank reconciliation.
''' Both members start as new, empty objects.
''' </summary>
Friend Class clsGXTransactionsWithDetailsView

	Protected mobjTransaction As New clsGXTransactions
	Protected mobjTransactionDetail As New clsGXTransactionDetails
	Public Function IsReverse() As Boolean
		Return (Transaction.TransactionIDBeingReversed <> String.Empty)
	End Function

	Public Function WasDetailsReverseCleared() As Boolean

		Dim objTransactionDetailBeingReversed As clsGXTransactionDetails = TransactionDetail.GetTransactionDetailBeingReversed()

		' Only the exact value "Y" counts as cleared.
		Return (objTransactionDetailBeingReversed.ItemClearedOnBankRec = "Y")

	End Function

	Public Property Transaction() As clsGXTransactions
		Get
			Return mobjTransaction
		End Get
		Set(ByVal Value As clsGXTransactions)
			mobjTransaction = Value
		End Set
	End Property
	Public Property TransactionDetail() As clsGXTransactionDetails
		Get
			Return mobjTransactionDetail
		End Get
		Set(ByVal Value As clsGXTransactionDetails)
			mobjTransactionDetail = Value
		End Set
	End Property

	Public Function GetListKey() As String
		Return mobjTransaction.TransactionID & "," & mobjTransactionDetail.TransactionDetailID
	End Function

End Class
