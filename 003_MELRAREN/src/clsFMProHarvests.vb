''' <summary>
''' Holds one harvest record as plain fields: crop, land and timing data, yield and costs, weather
''' and soil readings, and a status number. The constructor sets the defaults, and LogKey marks the
''' row as a harvest inside a key that starts with a database id.
''' </summary>
Friend Class clsFMProHarvests
  Friend RowID As String
  Friend HarvestID As String
  Friend CropYearID As String
  Friend Level2LandID As String
  Friend DateCreated As Date
  Friend DateLastUpdated As Date
  Friend DateStarted As Date
  Friend DateStopped As Date
  Friend CropID As String
  Friend Area As Decimal
  Friend AreaUnitID As String
  Friend Duration As Decimal
  Friend Amount As Decimal
  Friend AmountUnitID As String
  Friend OtherCosts As Decimal
  Friend CropMoisture As String
  Friend CropMoisturePercent As Decimal
  Friend GeneralNotes As String

  Friend AirTemperature As Decimal
  Friend AirTemperatureUnitID As String
  Friend SoilTemperature As Decimal
  Friend SoilTemperatureUnitID As String
  Friend AirMoisturePercent As Decimal
  Friend SoilMoisturePercent As Decimal
  Friend WindSpeed As Decimal
  Friend WindSpeedUnitID As String
  Friend WindDirection As String
  Friend SoilConditions As String
  Friend EnvironmentalNotes As String

  Friend SoilMoistureDepth As Decimal
  Friend SoilMoistureDepthUnitID As String

  Friend HarvestStatus As Integer

  ''' <summary>
  ''' Only the string and date fields get defaults here. The unit ID strings (area, amount,
  ''' temperature, wind speed and depth units) are left as Nothing, and the numeric fields start at
  ''' zero.
  ''' </summary>
  Public Sub New()
    RowID = String.Empty
    HarvestID = String.Empty
    CropYearID = String.Empty
    Level2LandID = String.Empty
    DateCreated = System.DateTime.MinValue
    DateLastUpdated = System.DateTime.MinValue
    DateStarted = System.DateTime.MinValue
    DateStopped = System.DateTime.MinValue
    CropID = String.Empty
    CropMoisture = String.Empty
    GeneralNotes = String.Empty
    WindDirection = String.Empty
    SoilConditions = String.Empty
    EnvironmentalNotes = String.Empty
  End Sub

  ''' <summary>
  ''' Same layout as the adjustment key but with "H" in the middle: for sDatabaseId "db1" and RowID
  ''' "7" it returns "db1,H,7".
  ''' </summary>
  Friend Function LogKey(sDatabaseId As String) As String
    Return sDatabaseId & "," & cnseFMProRecordType.sHarvest & "," & RowID
  End Function

End Class
