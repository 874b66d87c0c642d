''' <summary>
''' Holds the figures of one CCA schedule for one fiscal year, keyed by the pair of schedule and
''' fiscal year IDs, and checks them before insert, update or delete, reporting the first failure
''' through glbError. Property setters trim the IDs and round the decimals.
''' IsValidForInsertUpdateGen then confirms that both linked records exist through prvGXCCASchedule
''' and prvGXFiscalYears and that each amount lies in range. IsValidForInsert and IsValidForUpdate
''' add the rule that the user rate may not exceed the maximum CCA rate, and IsValidForDelete only
''' confirms that the pair exists.
''' </summary>
Friend Class clsGXCCAScheduleYears

	' Variables that hold data fields.
	Protected mstrRowID As String = String.Empty
	Protected mstrCCAScheduleID As String = String.Empty
	Protected mstrFiscalYearID As String = String.Empty
	''' <summary>
	''' Decimal fields default to 0, which lies inside every min/max range below, so a
	''' default-constructed object fails validation on its empty IDs rather than on these amounts.
	''' </summary>
	Protected mdecBeginningBalance As Decimal
	Protected mdecUserDepreciationRate As Decimal
	Protected mdecMaximumCCADepreciationRate As Decimal

	' Available to other classes and to forms
	' RowID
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

	' CCAScheduleID
	Public Property CCAScheduleID() As String
		Get
			Return mstrCCAScheduleID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrCCAScheduleID = String.Empty
			Else
				mstrCCAScheduleID = Value.Trim
			End If
		End Set
	End Property

	' FiscalYearID
	Public Property FiscalYearID() As String
		Get
			Return mstrFiscalYearID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrFiscalYearID = String.Empty
			Else
				mstrFiscalYearID = Value.Trim
			End If
		End Set
	End Property

	' BeginningBalance
	Public Property BeginningBalance() As Decimal
		Get
			Return mdecBeginningBalance
		End Get
		Set(ByVal Value As Decimal)
			' Math.Round to four places uses banker's rounding, so 1.23445 becomes 1.2344 while
			' 1.23455 becomes 1.2346; up to four places can survive here and are then tested by
			' utlCmn.CheckDecimals against 2 places.
			mdecBeginningBalance = Math.Round(Value, 4)
		End Set
	End Property
	Friend Const mcdecBeginningBalanceMinValue As Decimal = 0D
	''' <summary>
	''' Both bounds are inclusive in IsValidForInsertUpdateGen: 0 and 99999999.99 pass, while -0.01
	''' or 100000000 fail.
	''' </summary>
	Friend Const mcdecBeginningBalanceMaxValue As Decimal = 99999999.99D

	' UserDepreciationRate
	Public Property UserDepreciationRate() As Decimal
		Get
			Return mdecUserDepreciationRate
		End Get
		Set(ByVal Value As Decimal)
			' Rates keep one decimal with banker's rounding, so 12.25 becomes 12.2 and 12.35
			' becomes 12.4.
			mdecUserDepreciationRate = Math.Round(Value, 1)
		End Set
	End Property
	Friend Const mcdecUserDepreciationRateMinValue As Decimal = 0D
	Friend Const mcdecUserDepreciationRateMaxValue As Decimal = 100D

	' MaximumCCADepreciationRate
	Public Property MaximumCCADepreciationRate() As Decimal
		Get
			Return mdecMaximumCCADepreciationRate
		End Get
		Set(ByVal Value As Decimal)
			mdecMaximumCCADepreciationRate = Math.Round(Value, 1)
		End Set
	End Property
	Friend Const mcdecMaximumCCADepreciationRateMinValue As Decimal = 0D
	Friend Const mcdecMaximumCCADepreciationRateMaxValue As Decimal = 100D

	Public Function IsValidForInsertUpdateGen() As Boolean

		' Exit with True if all tests pass.

		' Test RowID.
		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> glbConstants.cintGUIDLength Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
			Return False
		End If

		' Test CCAScheduleID.
		If Len(mstrCCAScheduleID) <> 0 And Len(mstrCCAScheduleID) <> glbConstants.cintGUIDLength Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CCAScheduleID, "CCAScheduleID")
			Return False
		End If
		' Both foreign keys are mandatory: an empty ID passes the length test but is rejected
		' here, and a non-empty ID must also resolve to a record through GetCCASchedule or
		' GetFiscalYear.
		If mstrCCAScheduleID = String.Empty Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.CCAScheduleID, "CCAScheduleID")
			Return False
		End If
		If GetCCASchedule() Is Nothing Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.CCAScheduleID, "CCAScheduleID")
			Return False
		End If

		' Test FiscalYearID.
		If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> glbConstants.cintGUIDLength Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.FiscalYearID, "FiscalYearID")
			Return False
		End If
		If mstrFiscalYearID = String.Empty Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.FiscalYearID, "FiscalYearID")
			Return False
		End If
		If GetFiscalYear() Is Nothing Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.FiscalYearID, "FiscalYearID")
			Return False
		End If

		' BeginningBalance.
		If mdecBeginningBalance < mcdecBeginningBalanceMinValue Or mdecBeginningBalance > mcdecBeginningBalanceMaxValue Then
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.BeginningBalance, "BeginningBalance", mcdecBeginningBalanceMinValue.ToString, mcdecBeginningBalanceMaxValue.ToString)
			Return False
		End If
		' The range test runs first, so only in-range balances reach the test of two decimal
		' places.
		If Not utlCmn.CheckDecimals(mdecBeginningBalance, 2) Then
			glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.BeginningBalance, "BeginningBalance", mcdecBeginningBalanceMinValue.ToString, mcdecBeginningBalanceMaxValue.ToString)
			Return False
		End If

		' Test UserDepreciationRate.
		If mdecUserDepreciationRate < mcdecUserDepreciationRateMinValue Or mdecUserDepreciationRate > mcdecUserDepreciationRateMaxValue Then
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.UserDepreciationRate, "UserDepreciationRate", mcdecUserDepreciationRateMinValue.ToString, mcdecUserDepreciationRateMaxValue.ToString)
			Return False
		End If

		' Test MaximumCCADepreciationRate.
		If mdecMaximumCCADepreciationRate < mcdecMaximumCCADepreciationRateMinValue Or mdecMaximumCCADepreciationRate > mcdecMaximumCCADepreciationRateMaxValue Then
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.MaximumCCADepreciationRate, "MaximumCCADepreciationRate", mcdecMaximumCCADepreciationRateMinValue.ToString, mcdecMaximumCCADepreciationRateMaxValue.ToString)
			Return False
		End If

		' Exit with True if all tests pass.
		Return True

	End Function

	''' <summary>
	''' A delete needs only the schedule and fiscal year pair to exist; no dependent records are
	''' checked.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean

		' Test whether object exists.
		If Not prvGXCCAScheduleYears.Exists(mstrCCAScheduleID, mstrFiscalYearID) Then
			glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
			Return False
		End If

		' Exit with True if all tests pass.
		Return True

	End Function

	Public Function GetCCASchedule() As clsGXCCASchedule
		If mstrCCAScheduleID = String.Empty Then
			Return Nothing
		End If
		Return prvGXCCASchedule.GetByKey(mstrCCAScheduleID)
	End Function

	Public Function GetFiscalYear() As clsGXFiscalYears
		If mstrFiscalYearID = String.Empty Then
			Return Nothing
		End If
		Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
	End Function

	''' <summary>
	''' The key joins both IDs with a comma, in the same order as the Exists lookup, giving text of
	''' the form "scheduleID,fiscalYearID".
	''' </summary>
	Public Function GetListKey() As String

		' Returns the object key
		Return mstrCCAScheduleID & "," & _
			mstrFiscalYearID

	End Function

	''' <summary>
	''' All fields are strings or decimals, so the memberwise copy shares no mutable state with the
	''' original.
	''' </summary>
	Public Function Clone() As clsGXCCAScheduleYears

		' Returns a copy of this instance.
		Return DirectCast(Me.MemberwiseClone, clsGXCCAScheduleYears)

	End Function

	''' <summary>
	''' Arguments are stored directly, skipping the trimming and rounding of the property setters,
	''' so a rate of 5.55 stays 5.55 rather than becoming 5.6.
	''' </summary>
	Public Sub New(strCCAScheduleID As String, _
			strFiscalYearID As String, _
			decBeginningBalance As Decimal, _
			decUserDepreciationRate As Decimal, _
			decMaximumCCADepreciationRate As Decimal)

		' Create object with mandatory properties.
		mstrCCAScheduleID = strCCAScheduleID
		mstrFiscalYearID = strFiscalYearID
		mdecBeginningBalance = decBeginningBalance
		mdecUserDepreciationRate = decUserDepreciationRate
		mdecMaximumCCADepreciationRate = decMaximumCCADepreciationRate

	End Sub

	Public Sub New()

		' Create object with default values.

	End Sub

	''' <summary>
	''' Called only after IsValidForInsertUpdateGen has passed, so both rates are already within 0
	''' to 100; a user rate equal to the maximum passes, while 30 against a maximum of 25 fails.
	''' </summary>
	Private Function IsValidForInsertUpdate(strClassNumber As String) As Boolean

		' Test whether the depreciation rate is greater than the maximum CCA depreciation rate.
		If mdecUserDepreciationRate > mdecMaximumCCADepreciationRate Then
			glbError.SetError(utlMsgBase.CapitalAssets.ErCCAUserrate, menmFields.UserDepreciationRate)
			Return False
		End If

		' Exit with True if all tests pass.
		Return True

	End Function

	''' <summary>
	''' Generic checks come first, so glbError holds the earliest failure; IsValidForUpdate applies
	''' the identical sequence.
	''' </summary>
	Public Function IsValidForInsert(strClassNumber As String) As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		If Not IsValidForInsertUpdate(strClassNumber) Then Return False
		Return True
	End Function

	Public Function IsValidForUpdate(strClassNumber As String) As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		If Not IsValidForInsertUpdate(strClassNumber) Then Return False
		Return True
	End Function

	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then Return False
		' Exit with True if all tests pass.
		Return True
	End Function

	''' <summary>
	''' Members after RowID count up from 214, giving CCAScheduleID 215 through
	''' MaximumCCADepreciationRate 219.
	''' </summary>
	Friend Enum menmFields
		' Enumerates the object fields.
		RowID = 214
		CCAScheduleID
		FiscalYearID
		BeginningBalance
		UserDepreciationRate
		MaximumCCADepreciationRate
	End Enum


End Class
