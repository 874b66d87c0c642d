''' <summary>
''' Holds a crop inventory amount and its harvest weight behind properties whose setters trim text
''' values. The file also defines the one-letter record type codes that the harvest and adjustment
''' LogKey methods put in their keys.
''' </summary>
Friend Class clsFMProInventoryAmounts

  'local variable(s) to hold property value(s)
  Protected mstrCropID As String                      'local copy
  Protected mstrAmountUnitID As String                      'local copy
  Protected mdecAmount As Decimal                     'local copy
  Protected mdecHarvestWeight As Decimal    'local copy
  Protected mstrHarvestWeightUnitID1 As String        'local copy
  Protected mstrHarvestWeightUnitID2 As String        'local copy

  ''' <summary>
  ''' Text fields start as "" rather than Nothing, so the getters return "" until a value is set.
  ''' The Decimal fields start at zero.
  ''' </summary>
  Public Sub New()
    mstrCropID = ""
    mstrAmountUnitID = ""
    mstrHarvestWeightUnitID1 = ""
    mstrHarvestWeightUnitID2 = ""
  End Sub

#Region "Public Properties"

  Public Property CropID() As String
    Get
      CropID = mstrCropID
    End Get
    Set(ByVal Value As String)
      ' Trimming stores " C1 " as "C1". Passing Nothing throws, because Trim is called on the
      ' value.
      mstrCropID = Value.Trim
    End Set
  End Property

  Public Property AmountUnitID() As String
    Get
      AmountUnitID = mstrAmountUnitID
    End Get
    Set(ByVal Value As String)
      mstrAmountUnitID = Value.Trim
    End Set
  End Property

  Public Property Amount() As Decimal
    Get
      Amount = mdecAmount
    End Get
    Set(ByVal Value As Decimal)
      mdecAmount = Value
    End Set
  End Property

  Public Property HarvestWeight() As Decimal
    Get
      HarvestWeight = mdecHarvestWeight
    End Get
    Set(ByVal Value As Decimal)
      ' The numeric setters store any Decimal as given, including negative values.
      mdecHarvestWeight = Value
    End Set
  End Property

  Public Property HarvestWeightUnitID1() As String
    Get
      HarvestWeightUnitID1 = mstrHarvestWeightUnitID1
    End Get
    Set(ByVal Value As String)
      mstrHarvestWeightUnitID1 = Value.Trim
    End Set
  End Property

  Public Property HarvestWeightUnitID2() As String
    Get
      HarvestWeightUnitID2 = mstrHarvestWeightUnitID2
    End Get
    Set(ByVal Value As String)
      mstrHarvestWeightUnitID2 = Value.Trim
    End Set
  End Property


#End Region

End Class     'clsFMProInventoryAmounts


#Region "FMPro Accessory Interfaces"

''' <summary>
''' The middle part of each LogKey string is one of these codes. Two records of different kinds with
''' the same RowID and database id therefore still get different keys.
''' </summary>
Friend Class cnseFMProRecordType

  Public Const sHarvest As String = "H"
  Public Const sSale As String = "S"
  Public Const sAdjustment As String = "A"

End Class     'cnseFMProRecordType

#End Region
