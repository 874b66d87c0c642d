''' <summary>
''' Carries one account or commodity line of inventory data for the report and decides how the line
''' is grouped, described and labelled. GroupingId keys a line by its commodity ID and falls back to
''' AccountID when that ID is Nothing or empty. The PEI variants key by AccountNumber instead. They
''' fill the description and quantity label from the account when the line has none of its own.
''' </summary>
Friend Class clsGXAgristabilityReport
    Public AccountID As String
    Public AccountNumber As Integer
    Public AgristabilityCommodityID As String
    Public CommodityType As Integer
    Public Description As String
    Public AgristabilityCode As String
    Public InventoryTransactionType As String
    Public QuantityLabel As String
    Public AdjustedQuantity As Decimal
    Public AdjustedAmount As Decimal

    Public ReadOnly Property GroupingId As String
        Get
            ' Type 2 lines return the commodity ID as is, even when it is empty.
            If CommodityType = 2 Then
                Return AgristabilityCommodityID
            Else
                If Not AgristabilityCommodityID Is Nothing AndAlso AgristabilityCommodityID <> "" Then
                    Return AgristabilityCommodityID
                Else
                    Return AccountID
                End If
            End If
        End Get
    End Property
    Public ReadOnly Property GroupingIdPEIInputs As Integer
        Get
            Return AccountNumber
        End Get
    End Property

    Public Function GetCommodityDescriptionPEIInputs() As String
        If AgristabilityCommodityID Is Nothing Or AgristabilityCommodityID = "" Then
            Return mgrGXAccounts.GetAccount(AccountID).Description 'should be commodity description passed thru
        Else
            Return mgrGXAgriStabilityCommodities.GetByKey(AgristabilityCommodityID).Description
        End If
    End Function

    Public Function GetPEIQuantityLabelInputs() As String
        If QuantityLabel = "" Then
            Return mgrGXAccounts.GetAccount(AccountID).QuantityLabel
        Else
            Return QuantityLabel
        End If
    End Function

End Class
