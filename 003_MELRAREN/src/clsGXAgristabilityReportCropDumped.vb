''' <summary>
''' Holds one dumped crop movement: its detail and commodity IDs, date, quantity and units.
''' </summary>
Friend Class clsGXAgristabilityReportCropDumped
    Public TransactionDetailID As String
    Public AgristabilityCommodityId As String
    Public Description As String
    Public DumpedDate As DateTime
    Public Quantity As Decimal
    Public Units As String

End Class
