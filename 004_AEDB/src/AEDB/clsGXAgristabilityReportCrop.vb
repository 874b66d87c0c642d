Namespace AEDB
Friend Class clsGXAgristabilityReportCrop
	Implements IComparable

	''' <summary>
	''' Members run from 0 for AgristabilityCommodityId to 15 for ChangeQuantity and include Yield,
	''' Ending and ChangeQuantity, which are computed properties rather than stored fields.
	''' </summary>
	Enum menmReportCrop
        AgristabilityCommodityId
        Code
        CropGrade
        Units
        Acres
        Yield
		Starting
		Produced
		Landlord
		Purchased
		Sold
		Feed
		Seed
		Dumped
		Ending
		ChangeQuantity
	End Enum

    ''' <summary>
    ''' These fields are public and unchecked, and the Decimal ones read as 0 until set, so a new
    ''' crop has Ending 0 and Yield 0.
    ''' </summary>
    Public AgristabilityCommodityId As String
    Public Code As String
    Public CropGrade As String
    Public Units As String
    Public Acres As Decimal
    Public Starting As Decimal
    Public Produced As Decimal
    Public Landlord As Decimal
    Public Purchased As Decimal
    Public Sold As Decimal
    Public Feed As Decimal
    Public Seed As Decimal
    Public Dumped As Decimal

	''' <summary>
	''' Ending is recomputed on every read, so it follows any later change to the fields it sums.
	''' </summary>
	Public ReadOnly Property Ending() As Decimal
		Get
			Return GetEnding()
		End Get
	End Property

	Public ReadOnly Property ChangeQuantity() As Decimal
		Get
			Return GetChangeQuantity()
		End Get
	End Property

    Public ReadOnly Property Yield() As Decimal
        Get
            Return GetYield()
        End Get
    End Property

	Private Function GetEnding() As Decimal
        ' The landlord share is subtracted along with sales, feed, seed and dumped: 1000 + 5000 +
        ' 0 - 3000 - 200 - 100 - 50 - 500 = 2150.
        GetEnding = Starting + Produced + Purchased - Sold - Feed - Seed - Dumped - Landlord
	End Function

	Private Function GetChangeQuantity() As Decimal
		' With those figures the change is 2150 - 1000 = 1150.
		GetChangeQuantity = GetEnding() - Starting
	End Function

	Private Function GetYield() As Decimal
		' No acres gives a yield of 0 instead of a divide-by-zero error.
		If Acres = 0 Then
			GetYield = 0
		Else
			' Rounded to three places: 5000 produced over 120 acres gives 41.667.
			GetYield = utlCmn.Round(Produced / Acres, 3)
		End If
	End Function

	''' <summary>
	''' Crops are ordered by Code alone, so two crops with the same Code but different grades
	''' compare as equal.
	''' </summary>
	Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
		Dim that As clsGXAgristabilityReportCrop
		that = TryCast(obj, clsGXAgristabilityReportCrop)

		If (that Is Nothing) Then
			Throw New ArgumentException("Object is not clsGXAgristabilityReportCrop")
		End If

        ' String.CompareTo uses the current culture, and a Nothing Code on this instance throws
        ' NullReferenceException.
        Return Me.Code.CompareTo(that.Code)
	End Function

End Class
End Namespace
