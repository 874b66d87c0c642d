' Holds one inventory detail line as four unchecked read/write properties, two text keys and two
' decimal measures. clsGXInventoryDetails keeps these in a list and totals their Quantity and
' Amount.
Namespace AEDB
Class clsGXInventoryDetail
    Protected mstrInventoryTransactionType As String
    Protected mstrAgriStabilityCommodityID As String
    Protected mdecQuantity As Decimal
    Protected mdecAmount As Decimal

    Public Property InventoryTransactionType() As System.String
        Get
            Return mstrInventoryTransactionType
        End Get
        Set(ByVal value As System.String)
            mstrInventoryTransactionType = value
        End Set
    End Property
    Public Property AgriStabilityCommodityID() As String
        Get
            Return mstrAgriStabilityCommodityID
        End Get
        Set(ByVal value As String)
            mstrAgriStabilityCommodityID = value
        End Set
    End Property
    ''' <summary>
    ''' Quantity and Amount may be negative or zero; nothing here limits them, and the totals add
    ''' them as they are.
    ''' </summary>
    Public Property Quantity() As System.Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal value As System.Decimal)
            mdecQuantity = value
        End Set
    End Property
    Public Property Amount() As System.Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal value As System.Decimal)
            mdecAmount = value
        End Set
    End Property
End Class
End Namespace
