''' <summary>
''' Holds one sale's record fields, quantities and per-unit prices, and derives a log key, a net
''' quantity and a final price from them. NetAmount and FinalPrice work from the current field
''' values on each call, so changing a field changes their results at once.
''' </summary>
Friend Class clsFMProSales
  Friend RowID As String
  Friend SaleID As String
  Friend CropYearID As String
  Friend CropID As String
  Friend DateCreated As Date
  Friend SupplierName As String
  Friend Grade As String
  Friend MoisturePercent As Decimal
  Friend ProteinPercent As Decimal
  Friend Document As String
  Friend SpecificGravity As Decimal
  Friend Notes As String
  Friend AmountUnitID As String
  Friend GrossAmount As Decimal
  Friend ShrinkageAmount As Decimal
  Friend DockageAmount As Decimal
  Friend OtherReductionsAmount As Decimal
  Friend InitialPrice As Decimal
  Friend Deduction1Price As Decimal
  Friend Deduction2Price As Decimal
  Friend Deduction3Price As Decimal
  Friend Deduction4Price As Decimal
  Friend Deduction5Price As Decimal
  Friend Deduction6Price As Decimal
  Friend Rebate1Price As Decimal
  Friend Rebate2Price As Decimal
  Friend AdjustmentPrice As Decimal

  ''' <summary>
  ''' Strings start as empty rather than Nothing, so concatenation and comparisons work before any
  ''' values are loaded. Decimal fields keep their zero default, so a fresh object yields a zero net
  ''' amount and a zero final price.
  ''' </summary>
  Public Sub New()
    RowID = String.Empty
    SaleID = String.Empty
    CropYearID = String.Empty
    CropID = String.Empty
    DateCreated = System.DateTime.MinValue
    SupplierName = String.Empty
    Grade = String.Empty
    Document = String.Empty
    Notes = String.Empty
  End Sub

  Friend Function LogKey(sDatabaseId As String) As String
    ' The three parts are joined by commas in a fixed order; for RowID 42 the key ends in ",42".
    Return sDatabaseId & "," & cnseFMProRecordType.sSale & "," & RowID
  End Function

  ''' <summary>
  ''' For example, 1000 - (20 + 15 + 5) = 960. The result is not clamped and can go negative.
  ''' </summary>
  Friend Function NetAmount() As Decimal
    Return GrossAmount - (ShrinkageAmount + DockageAmount + OtherReductionsAmount)
  End Function

  ''' <summary>
  ''' Deductions subtract, while rebates and the adjustment add, e.g. 5.00 - (0.10 + 0.05) + 0.02 +
  ''' 0.01 = 4.88. A negative AdjustmentPrice lowers the price.
  ''' </summary>
  Friend ReadOnly Property FinalPrice() As Decimal
    Get
      Return InitialPrice - (Deduction1Price + Deduction2Price + Deduction3Price + Deduction4Price + Deduction5Price + Deduction6Price) + (Rebate1Price + Rebate2Price) + AdjustmentPrice
    End Get
  End Property
End Class
