''' <summary>
''' Holds zero-initialized decimal fields: business amount and quantity, personal amount, GST, PST
''' and average unit value.
''' </summary>
Friend Class clsTaxablePostAmounts

    Public BusinessAmount As Decimal = 0
    Public BusinessQuantity As Decimal = 0
    Public PersonalAmount As Decimal = 0
    Public GstAmount As Decimal = 0
    Public PstAmount As Decimal = 0

    Public AverageUnitValue As Decimal = 0

End Class
