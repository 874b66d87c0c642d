''' <summary>
''' Holds one livestock row of the report in head counts. Ending head and change are worked out on
''' each read from births, purchases, sales, deaths and transfers. Rows sort by Code, and the enum
''' gives each value's column position.
''' </summary>
Friend Class clsGXAgristabilityReportLive
    Implements IComparable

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
    Public ReadOnly Property EndingHead As Decimal
        Get
            Return GetEnding()
        End Get
    End Property
    Public ReadOnly Property ChangeQuantity As Decimal
        Get
            Return GetChangeQuantity()
        End Get
    End Property
    Private Function GetEnding() As Decimal
        ' Transfers in add and transfers out subtract, just like purchases and sales; e.g. 50 + 20
        ' births + 5 bought - 30 sold - 2 deaths + 3 in - 1 out = 45.
        Return (StartingHead + Births + PurchasesHead - SalesHead - Deaths + TransfersIn - TransfersOut)
    End Function
    Private Function GetChangeQuantity() As Decimal
        ' A herd that shrinks gives a negative change, e.g. 45 - 50 = -5.
        Return GetEnding() - StartingHead
    End Function
    Public Enum menmReportLive 'this enum must match the case in clsGXAgristabilityReporting.LoadLiveSheet
        AgristabilityCommodityId = 0
        Code = 1
        Description = 2
        Units = 3
        StartingHead = 4
        Births = 5
        PurchasesHead = 6
        SalesHead = 7
        Deaths = 8
        TransfersIn = 9
        TransfersOut = 10
        EndingHead = 11
        ChangeQuantity = 12
    End Enum
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        Dim livestock_to_compare As clsGXAgristabilityReportLive = TryCast(obj, clsGXAgristabilityReportLive)
        If livestock_to_compare Is Nothing Then
            Throw New ArgumentException("Object is not clsGXAgristabilityReportLive")
        End If
        Return Me.Code.CompareTo(livestock_to_compare.Code)
    End Function

End Class
