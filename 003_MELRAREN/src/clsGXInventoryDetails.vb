''' <summary>
''' Wraps a list of clsGXInventoryDetail and exposes Quantity and Amount totals, recomputed on every
''' read by walking the whole list.
''' </summary>
Friend Class clsGXInventoryDetails

    Protected mlstDetails As List(Of clsGXInventoryDetail)

    Public Sub New()
        ' Starting with an empty list lets both totals return zero before any detail is added.
        mlstDetails = New List(Of clsGXInventoryDetail)
    End Sub

    Public Property Details() As List(Of clsGXInventoryDetail)
        Get
            Return mlstDetails
        End Get
        Set(ByVal value As List(Of clsGXInventoryDetail))
            ' Callers must not assign Nothing: both totals iterate this field without a null check
            ' and would throw.
            mlstDetails = value
        End Set
    End Property

    Public ReadOnly Property TotalQuantity() As Decimal
        Get
            Dim decTotal As Decimal = 0D
            For Each objDetail As clsGXInventoryDetail In mlstDetails
                decTotal += objDetail.Quantity
            Next
            Return decTotal
        End Get
    End Property

    Public ReadOnly Property TotalAmount() As Decimal
        Get
            Dim decTotal As Decimal = 0D
            For Each objDetail As clsGXInventoryDetail In mlstDetails
                decTotal += objDetail.Amount
            Next
            Return decTotal
        End Get
    End Property

End Class
