''' <summary>
''' Holds one inventory entry: a transaction type, a commodity ID, a quantity and an amount, each
''' stored and returned unchanged. clsGXInventoryDetails keeps a list of these and sums Quantity and
''' Amount across it, so signs set here carry straight into those totals.
''' </summary>
Friend Class clsGXInventoryDetail

    ''' <summary>
    ''' Protected, so a subclass can set these fields without going through the setters.
    ''' </summary>
    Protected mstrInventoryTransactionType As String
    Protected mstrAgriStabilityCommodityID As String
    Protected mdecQuantity As Decimal
    Protected mdecAmount As Decimal

    Public Property InventoryTransactionType() As String
        Get
            Return mstrInventoryTransactionType
        End Get
        Set(ByVal value As String)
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

    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal value As Decimal)
            mdecQuantity = value
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal value As Decimal)
            mdecAmount = value
        End Set
    End Property

End Class
