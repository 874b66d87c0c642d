''' <summary>
''' Plain data holders for imported crop, unit, unit-conversion and sale-preference records, with no
''' logic beyond two small property groups. ListLabel shows a crop as its name alone when Variety is
''' empty, and as name plus variety in brackets otherwise, e.g. "Wheat (Red Spring)". The
''' preferences record holds six deduction strings and two rebate strings, each starting empty.
''' </summary>
Friend Class clsFMProCrops

    Friend RowID As String = String.Empty
    Friend CropID As String = String.Empty
    Friend CropName As String = String.Empty
    Friend Variety As String = String.Empty
    Friend InventoryUnitID As String
    Friend HarvestWeight As Decimal
    Friend HarvestWeightUnitID1 As String
    Friend HarvestWeightUnitID2 As String
    Friend Notes As String = String.Empty

    Public ReadOnly Property ListLabel As String
        Get
            If Me.Variety = String.Empty Then
                Return Me.CropName
            Else
                Return Me.CropName & " (" & Me.Variety & ")"
            End If
        End Get
    End Property


End Class

''' <summary>
''' UnitID and Abbreviation read and write msUnitID and msAbbreviation directly, so setting either
''' the field or the property changes the same value. RowID and UnitName stay plain fields.
''' </summary>
Friend Class clsFMProUnits

    Friend RowID As String = String.Empty
    Friend msUnitID As String = String.Empty
    Friend UnitName As String = String.Empty
    Friend msAbbreviation As String = String.Empty
    Friend UnitType As Integer
    Friend ConversionFactor As Decimal
    Friend ConversionFactorUnitID As String
    Friend IsEditable As Boolean

    Public Property UnitID As String
        Get
            Return Me.msUnitID
        End Get
        Set
            Me.msUnitID = Value
        End Set
    End Property

    Public Property Abbreviation As String
        Get
            Return Me.msAbbreviation
        End Get
        Set
            Me.msAbbreviation = Value
        End Set
    End Property

End Class

''' <summary>
''' One conversion between two units, identified by their ID strings, with the factor stored as a
''' Decimal.
''' </summary>
Friend Class clsFMProUnitConversions

    Friend RowID As String = String.Empty
    Friend UnitIDFrom As String = String.Empty
    Friend UnitIDTo As String = String.Empty
    Friend ConversionFactor As Decimal

End Class

Friend Class clsFMProPreferences

    Friend SaleDeduction1 As String = String.Empty
    Friend SaleDeduction2 As String = String.Empty
    Friend SaleDeduction3 As String = String.Empty
    Friend SaleDeduction4 As String = String.Empty
    Friend SaleDeduction5 As String = String.Empty
    Friend SaleDeduction6 As String = String.Empty
    Friend SaleRebate1 As String = String.Empty
    Friend SaleRebate2 As String = String.Empty

End Class
