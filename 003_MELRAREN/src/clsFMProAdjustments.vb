''' <summary>
''' Holds one adjustment record as plain fields. The constructor sets the defaults, and LogKey
''' builds a text key that marks the row as an adjustment.
''' </summary>
Friend Class clsFMProAdjustments
  Friend RowID As String
  Friend AdjustmentID As String
  Friend CropID As String
  Friend CropYearID As String
  Friend TransactionDate As Date
  Friend DateCreated As Date
  Friend DateLastUpdated As Date
  Friend Description As String
  Friend Amount As Decimal
  Friend AmountUnitID As String
  Friend Notes As String


  Public Sub New()
    RowID = String.Empty
    AdjustmentID = String.Empty
    CropID = String.Empty
    CropYearID = String.Empty
    TransactionDate = Date.MinValue
    DateCreated = System.DateTime.MinValue
    DateLastUpdated = System.DateTime.MinValue
    Description = String.Empty
    Notes = String.Empty
  End Sub

  ''' <summary>
  ''' For sDatabaseId "db1" and RowID "42" this returns "db1,A,42", because sAdjustment is "A".
  ''' </summary>
  Friend Function LogKey(sDatabaseId As String) As String
    Return sDatabaseId & "," & cnseFMProRecordType.sAdjustment & "," & RowID
  End Function

End Class
