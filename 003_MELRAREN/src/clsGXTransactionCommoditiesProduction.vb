''' <summary>
''' Holds one production entry that ties a transaction detail to a commodity, with a crop year and a
''' quantity, and checks it before insert, update or delete. The setters trim the key strings, turn
''' Nothing into empty, and round the quantity, while the four-argument constructor writes the
''' fields directly and skips all of that. IsValidForInsert and IsValidForUpdate both run
''' IsValidForInsertUpdateGen, which stops at the first rule that fails and reports it through
''' glbError with a number from menmFields. IsValidForDelete instead asks
''' prvGXTransactionCommoditiesProduction whether a row exists for the detail and commodity pair.
''' </summary>
Friend Class clsGXTransactionCommoditiesProduction

	Protected mstrRowID As String = String.Empty
	Protected mstrTransactionDetailID As String = String.Empty
	Protected mstrCommodityID As String = String.Empty

	''' <summary>
	''' Field numbers are passed to glbError.SetError so that a reported error names the member that
	''' failed.
	''' </summary>
	Friend Enum menmFields
		RowID = 721
		TransactionDetailID = 722
		CommodityID = 723
		CropYear = 724
		Quantity = 725
	End Enum

	Public Function IsValidForInsert() As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		Return True
	End Function

	Public Function IsValidForUpdate() As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		Return True
	End Function

	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then Return False
		Return True
	End Function

	Public Property RowID() As String
		Get
			Return mstrRowID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrRowID = String.Empty
			Else
				mstrRowID = Value.Trim
			End If
		End Set
	End Property
	Public Property TransactionDetailID() As String
		Get
			Return mstrTransactionDetailID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrTransactionDetailID = String.Empty
			Else
				mstrTransactionDetailID = Value.Trim
			End If
		End Set
	End Property
	Public Property CommodityID() As String
		Get
			Return mstrCommodityID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrCommodityID = String.Empty
			Else
				mstrCommodityID = Value.Trim
			End If
		End Set
	End Property
	Friend Const mcintCropYearMinValue As Int32 = 1900
	Friend Const mcintCropYearMaxValue As Int32 = 2999
	Protected mintCropYear As Int32
	Public Property CropYear() As Int32
		Get
			Return mintCropYear
		End Get
		Set(ByVal Value As Int32)
			mintCropYear = Value
		End Set
	End Property
	Friend Const mcdecQuantityMinValue As Decimal = -99999999.999D
	Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D
	Protected mdecQuantity As Decimal
	Public Property Quantity() As Decimal
		Get
			Return mdecQuantity
		End Get
		Set(ByVal Value As Decimal)
			' Decimal.Round uses banker's rounding, so 2.0005 becomes 2.000 and 2.0015 becomes
			' 2.002; the range is checked only later, in validation.
			mdecQuantity = Decimal.Round(Value, 3)
		End Set
	End Property
	Public Function IsValidForInsertUpdateGen() As Boolean
		' Keys must be empty or exactly 36 characters, so a 10-character ID fails here; an empty
		' RowID passes and stays empty because no later rule requires it.
		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
			glbError.SetError(-1175107497, menmFields.RowID, "RowID")
			Return False
		End If
		If Len(mstrTransactionDetailID) <> 0 And Len(mstrTransactionDetailID) <> 36 Then
			glbError.SetError(-1175107497, menmFields.TransactionDetailID, "TransactionDetailID")
			Return False
		End If
		' An empty detail ID passes the length rule above, so it is rejected here, before any
		' lookup runs.
		If mstrTransactionDetailID = String.Empty Then
			glbError.SetError(1067296858, menmFields.TransactionDetailID, "TransactionDetailID")
			Return False
		End If
		' The detail must load through prvGXTransactionDetails, so a well-formed ID with no
		' matching record still fails.
		If GetTransactionDetail() Is Nothing Then
			glbError.SetError(888933933, menmFields.TransactionDetailID, "TransactionDetailID")
			Return False
		End If

		If Len(mstrCommodityID) <> 0 And Len(mstrCommodityID) <> 36 Then
			glbError.SetError(-1175107497, menmFields.CommodityID, "CommodityID")
			Return False
		End If
		If mstrCommodityID = String.Empty Then
			glbError.SetError(1067296858, menmFields.CommodityID, "CommodityID")
			Return False
		End If
		If GetCommodity() Is Nothing Then
			glbError.SetError(888933933, menmFields.CommodityID, "CommodityID")
			Return False
		End If
		' Both bounds are inclusive: 1900 and 2999 pass and 1899 fails; the bounds go to SetError
		' for the message.
		If mintCropYear < mcintCropYearMinValue Or mintCropYear > mcintCropYearMaxValue Then
			glbError.SetError(-272612277, menmFields.CropYear, "CropYear", mcintCropYearMinValue.ToString, mcintCropYearMaxValue.ToString)
			Return False
		End If
		' The limits allow eight integer digits and three decimals, inclusive at both ends.
		If mdecQuantity < mcdecQuantityMinValue Or mdecQuantity > mcdecQuantityMaxValue Then
			glbError.SetError(-272612277, menmFields.Quantity, "Quantity", mcdecQuantityMinValue.ToString, mcdecQuantityMaxValue.ToString)
			Return False
		End If

		Return True
	End Function

	Protected Function IsValidForDeleteGen() As Boolean
		' Existence is checked on the detail and commodity pair, the same pair GetListKey joins,
		' not on RowID.
		If Not prvGXTransactionCommoditiesProduction.Exists(mstrTransactionDetailID, mstrCommodityID) Then
			glbError.SetError(-1498521962)
			Return False
		End If

		Return True
	End Function

	Public Function GetTransactionDetail() As clsGXTransactionDetails
		If mstrTransactionDetailID = String.Empty Then Return Nothing
		Return prvGXTransactionDetails.GetByKey(mstrTransactionDetailID)
	End Function
	Public Function GetCommodity() As clsGXCommodities
		If mstrCommodityID = String.Empty Then Return Nothing
		Return prvGXCommodities.GetByKey(mstrCommodityID)
	End Function

	Public Function GetListKey() As String
		' The key is the two IDs joined by a comma, for example "A,B".
		Return mstrTransactionDetailID & "," & mstrCommodityID
	End Function

	Public Function Clone() As clsGXTransactionCommoditiesProduction
		' MemberwiseClone copies every field, and all fields here are strings or value types, so
		' setting a property on the clone leaves the original unchanged.
		Return CType(MemberwiseClone(), clsGXTransactionCommoditiesProduction)
	End Function

	''' <summary>
	''' The fields are written directly, bypassing the setters: IDs are not trimmed, Nothing is
	''' kept, the quantity is not rounded, and RowID stays empty.
	''' </summary>
	Public Sub New(ByVal strTransactionDetailID As String, ByVal strCommodityID As String, ByVal intCropYear As Int32, ByVal decQuantity As Decimal)
		MyBase.New()
		Me.mstrTransactionDetailID = strTransactionDetailID
		Me.mstrCommodityID = strCommodityID
		Me.mintCropYear = intCropYear
		Me.mdecQuantity = decQuantity
	End Sub

	Public Sub New()
		MyBase.New()
	End Sub
End Class
