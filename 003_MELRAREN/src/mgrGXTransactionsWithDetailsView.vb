''' <summary>
''' Holds no members; its only region, for shared functions, is empty.
''' </summary>
Class mgrGXTransactionsWithDetailsView
#Region "Static Functions"

#End Region
End Class
