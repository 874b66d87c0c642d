Friend Class clsGXAgristabilityReportInputRecPayView
    ''' <summary>
    ''' This class holds no row data. It only names the column indexes of the input
    ''' receivable/payable view.
    ''' </summary>
    Public Enum menmReportInputRecPay ' this enum must match the case in LoadInputSheet
        AgristabilityCommodityId = 0
        GroupingId = 1
        Section = 2
        Code = 3
        Description = 4
        Vendor = 5 'RecipientPayor
        Units = 6
        Beginning = 7  'beginning sold units
        Purchases = 8  'PurchasedQuantity
        Sales = 9
        EndingQuantity = 10  '"endinquantity" can be calculated from the before 3
        Ending = 11  'EndingInventoryAmount
        Change = 12  'ValueChange
    End Enum

End Class
