' Holds one report line as public fields and derives from them the key the line is grouped under.
' For the PEI input layout it also derives a description and a quantity label. When the line has
' no commodity ID or no label, these fall back to the account looked up through mgrGXAccounts.
' Otherwise the description comes from the commodity looked up through
' mgrGXAgriStabilityCommodities.
Namespace AEDB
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

    Public ReadOnly Property GroupingId() As String
        Get
            ' Type 2 lines group by commodity ID even when it is empty. Other types fall back to
            ' AccountID only when the commodity ID is Nothing or empty.
            If CommodityType = 2 Then
                Return AgristabilityCommodityID
            ElseIf AgristabilityCommodityID Is Nothing OrElse AgristabilityCommodityID = "" Then
                Return AccountID
            Else
                Return AgristabilityCommodityID
            End If
        End Get
    End Property

    Public ReadOnly Property GroupingIdPEIInputs() As Integer
        Get
            Return AccountNumber
        End Get
    End Property

    Public Function GetCommodityDescriptionPEIInputs() As String
        If AgristabilityCommodityID Is Nothing Or AgristabilityCommodityID = "" Then
            Return mgrGXAccounts.GetAccount(AccountID).Description
        Else
            Dim objCommodity As clsGXAgriStabilityCommodities = mgrGXAgriStabilityCommodities.GetByKey(AgristabilityCommodityID)
            Return objCommodity.Description
        End If
    End Function

    Public Function GetPEIQuantityLabelInputs() As String
        ' In VB a Nothing string compares equal to "", so a missing label also takes the account's
        ' label.
        If QuantityLabel = "" Then
            Return mgrGXAccounts.GetAccount(AccountID).QuantityLabel
        Else
            Return QuantityLabel
        End If
    End Function
End Class
End Namespace
