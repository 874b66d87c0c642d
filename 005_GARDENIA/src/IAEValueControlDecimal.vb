''' <summary>
''' A control whose value is one Decimal, read and set through AEValue.
''' </summary>
Public Interface IAEValueControlDecimal
    Inherits IAEValueControl(Of Decimal)
End Interface
