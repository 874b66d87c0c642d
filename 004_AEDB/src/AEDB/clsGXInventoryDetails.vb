' Keeps a list of clsGXInventoryDetail lines and totals their Quantity and Amount on demand,
' recomputing each total by walking the whole list on every read.
Namespace AEDB
Class clsGXInventoryDetails
    Protected mlstDetails As System.Collections.Generic.List(Of clsGXInventoryDetail)

    Public Sub New()

        MyBase.New()

        mlstDetails = New System.Collections.Generic.List(Of clsGXInventoryDetail)

    End Sub
    Public Property Details() As System.Collections.Generic.List(Of clsGXInventoryDetail)
        Get
            Return mlstDetails
        End Get
        Set(ByVal value As System.Collections.Generic.List(Of clsGXInventoryDetail))
            ' The setter replaces the list reference; setting Nothing makes both totals throw when
            ' read.
            mlstDetails = value
        End Set
    End Property
    Public ReadOnly Property TotalQuantity() As System.Decimal
        Get
            Dim lngCount As System.Decimal
            Dim objItem As clsGXInventoryDetail

            ' Starts at zero, so an empty list totals 0; for quantities 3 and 2.5 the loop returns
            ' 5.5.
            lngCount = 0

            For Each objItem In mlstDetails
                lngCount += objItem.Quantity
            Next

            Return lngCount

        End Get
    End Property
    Public ReadOnly Property TotalAmount() As System.Decimal
        Get
            Dim lngCount As System.Decimal
            Dim objItem As clsGXInventoryDetail

            lngCount = 0

            For Each objItem In mlstDetails
                lngCount += objItem.Amount
            Next

            Return lngCount

        End Get
    End Property
End Class
End Namespace
