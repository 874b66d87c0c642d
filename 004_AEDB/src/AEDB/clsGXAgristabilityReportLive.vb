' Holds one livestock report line of head counts and derives the ending head count and the change
' from the start. Instances sort by Code through IComparable.
Namespace AEDB
Friend Class clsGXAgristabilityReportLive
	Implements IComparable

	Enum menmReportLive
		AgristabilityCommodityId
        Code
		Description
		Units
		StartingHead
		Births
		PurchasesHead
		SalesHead
		Deaths
		TransfersIn
		TransfersOut
		EndingHead
		ChangeQuantity
	End Enum

	Public AgristabilityCommodityId As String
    Public Code As String
	Public Description As String
	Public Units As String
	Public StartingHead As Decimal
	Public Births As Decimal
	Public PurchasesHead As Decimal
	Public SalesHead As Decimal
	Public Deaths As Decimal
	Public TransfersIn As Decimal
	Public TransfersOut As Decimal

	Public ReadOnly Property EndingHead() As Decimal
		Get
			Return GetEnding()
		End Get
	End Property

	Public ReadOnly Property ChangeQuantity() As Decimal
		Get
			Return GetChangeQuantity()
		End Get
	End Property

	Private Function GetEnding() As Decimal
		' Example: 100 start + 20 births + 10 bought - 30 sold - 5 deaths + 4 in - 2 out = 97
		' head.
		GetEnding = (StartingHead + Births + PurchasesHead - SalesHead - Deaths + TransfersIn - TransfersOut)
	End Function

	Private Function GetChangeQuantity() As Decimal
		' With those numbers ChangeQuantity is 97 - 100 = -3, so a loss shows as a negative value.
		GetChangeQuantity = GetEnding() - StartingHead
	End Function

	Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
		Dim that As clsGXAgristabilityReportLive
		that = TryCast(obj, clsGXAgristabilityReportLive)

		If (that Is Nothing) Then
			Throw New ArgumentException("Object is not clsGXAgristabilityReportLive")
		End If

        ' Same ordering as the input report line: a culture-sensitive comparison of Code, which
        ' must not be Nothing on this instance.
        Return Me.Code.CompareTo(that.Code)
	End Function

End Class
End Namespace
