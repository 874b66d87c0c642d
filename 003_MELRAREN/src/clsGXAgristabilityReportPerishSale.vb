''' <summary>
''' Holds one perishable sale line: what was sold, when, to whom and for how much, when payment
''' came, and its grouping and section keys. The enum's column order differs from the field order
''' and includes SortId, which has no field here.
''' </summary>
Friend Class clsGXAgristabilityReportPerishSale
    Public TransactionID As String
    Public TransactionDetailID As String
    Public AgristabilityCommodityId As String
    Public InventoryTransactionType As String
    Public Description As String
    Public SaleDate As DateTime
    Public Purchaser As String
    Public Quantity As Decimal
    Public Units As String
    Public Amount As Decimal
    Public PaymentReceived As String
    Public PaymentDate As DateTime
    Public GroupingId As String
    Public SectionId As Integer
    Public Enum menmReportPerishSaleView ' this enum must match the case in LoadPerishSheet
        TransactionDetailID = 0
        AgristabilityCommodityId = 1
        SortId = 2
        Description = 3
        Units = 4
        SaleDate = 5
        Quantity = 6
        Amount = 7
        PaymentDate = 8
        GroupingId = 9
        SectionId = 10
    End Enum

End Class
