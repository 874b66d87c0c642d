''' <summary>
''' Holds one input row of the report and tracks both a quantity flow and a dollar flow for the same
''' commodity. Ending quantity, ending amount and change in value are worked out on each read from
''' the stored fields. Setting any of those fields therefore changes the results at once. Rows sort
''' by Code, and the enum gives each stored value's column position.
''' </summary>
Friend Class clsGXAgristabilityReportInput
    Implements IComparable

    Public AgristabilityCommodityId As String
    Public Code As String
    Public Description As String
    Public Units As String
    Public Starting As Decimal
    Public Purchases As Decimal
    Public Sales As Decimal
    Public Used As Decimal
    Public StartingAmount As Decimal
    Private dFMV As Decimal
    Public Property FMV As Decimal
        Get
            Return dFMV
        End Get
        Set(value As Decimal)
            dFMV = value
        End Set
    End Property
    Public PurchasesAmount As Decimal
    Public SalesAmount As Decimal
    Public UsedAmount As Decimal
    Public ValueChange As Decimal
    Public ReadOnly Property Ending As Decimal
        Get
            Return GetEnding()
        End Get
    End Property
    Private Function GetEnding() As Decimal
        ' For example, 10 starting + 40 purchased - 15 sold - 20 used leaves 15.
        Return (Starting + Purchases - Sales - Used)
    End Function
    Public ReadOnly Property EndingAmount As Decimal
        Get
            Return GetEndingAmount()
        End Get
    End Property
    Public ReadOnly Property ChangeInValue As Decimal
        Get
            Return GetChangeInValue()
        End Get
    End Property
    Private Function GetEndingAmount() As Decimal
        ' ValueChange adds to the amount alongside purchases; e.g. 1000 + 50 + 400 - 200 - 100 =
        ' 1150.
        Return (StartingAmount + ValueChange + PurchasesAmount - SalesAmount - UsedAmount)
    End Function
    Private Function GetChangeInValue() As Decimal
        ' This equals ValueChange + PurchasesAmount - SalesAmount - UsedAmount, so 150 in the
        ' example above.
        Return GetEndingAmount() - StartingAmount
    End Function
    Public Enum menmReportInput 'this enum must match the case in clsGXAgristabilityReporting.LoadInputSheet
        AgristabilityCommodityId = 0
        Code = 1
        Description = 2
        Units = 3
        Starting = 4
        Purchases = 5
        Sales = 6
        Used = 7
        StartingAmount = 8
        PurchasesAmount = 9
        SalesAmount = 10
        UsedAmount = 11
        ValueChange = 12
    End Enum
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        Dim input_to_compare As clsGXAgristabilityReportInput = TryCast(obj, clsGXAgristabilityReportInput)
        If input_to_compare Is Nothing Then
            Throw New ArgumentException("Object is not clsGXAgristabilityReportInput")
        End If
        Return Me.Code.CompareTo(input_to_compare.Code)
    End Function
End Class
