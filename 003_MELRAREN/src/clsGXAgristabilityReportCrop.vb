''' <summary>
''' Holds one crop row of the report. The movement quantities are stored, while ending quantity,
''' change and yield are worked out on each read. Rows sort by Code through CompareTo, and the
''' nested enum fixes each value's column position.
''' </summary>
Friend Class clsGXAgristabilityReportCrop
    Implements IComparable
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
    Public ReadOnly Property Ending As Decimal
        Get
            Return GetEnding()
        End Get
    End Property
    Public ReadOnly Property ChangeQuantity As Decimal
        Get
            Return GetChangeQuantity()
        End Get
    End Property
    Public ReadOnly Property Yield As Decimal
        Get
            Return GetYield()
        End Get
    End Property
    Private Function GetEnding() As Decimal
        ' The landlord's share leaves inventory the same way sales do; e.g. 100 start + 500
        ' produced - 300 sold - 50 feed - 20 seed - 10 dumped - 40 landlord = 180.
        Return Starting + Produced + Purchased - Sold - Feed - Seed - Dumped - Landlord
    End Function
    Private Function GetChangeQuantity() As Decimal
        ' In the example above, 180 - 100 gives a change of 80; a shrinking inventory gives a
        ' negative result.
        Return GetEnding() - Starting
    End Function
    Private Function GetYield() As Decimal
        ' Zero acres returns 0 instead of letting the Decimal division throw.
        If Acres = 0 Then Return 0
        Return utlCmn.Round(Produced / Acres, 3)
    End Function
    Public Enum menmReportCrop 'this enum must match the case in clsGXAgristabilityReporting.LoadCropSheet
        AgristabilityCommodityId = 0
        Code = 1
        CropGrade = 2
        Units = 3
        Acres = 4
        Yield = 5
        Starting = 6
        Produced = 7
        Landlord = 8
        Purchased = 9
        Sold = 10
        Feed = 11
        Seed = 12
        Dumped = 13
        Ending = 14
        ChangeQuantity = 15
    End Enum
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        Dim livestock_to_compare As clsGXAgristabilityReportCrop = TryCast(obj, clsGXAgristabilityReportCrop)
        If livestock_to_compare Is Nothing Then
            Throw New ArgumentException("Object is not clsGXAgristabilityReportCrop")
        End If
        Return Me.Code.CompareTo(livestock_to_compare.Code)
    End Function

End Class
