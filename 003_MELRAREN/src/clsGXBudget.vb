' Holds one budget record for a fiscal year and an account: twelve monthly amounts, a yearly
' amount, a budget type and notes. Property setters normalise input by trimming strings and
' rounding decimals to four places. IsValidForInsert and IsValidForUpdate first run
' IsValidForInsertUpdateGen, which stops at the first failure and reports it through SetError, and
' then run UserCheck. When BudgetType is 3, ValueByMonth and TotalByDateRange spread Yearly evenly
' over twelve months instead of reading the monthly fields. ClearOutOfFiscalAmounts zeroes the
' months that the linked fiscal year does not cover.
Option Strict On
Option Explicit On

Friend Class clsGXBudget

#Region "Instance Declarations"
	''' <summary>
	''' String fields start empty, and their setters never store Nothing. Only the second
	''' constructor can assign them without trimming.
	''' </summary>
	Protected mstrRowID As String = System.String.Empty
	Protected mstrBudgetID As String = System.String.Empty
	Protected mstrFiscalYearID As String = System.String.Empty
	Protected mstrAccountID As String = System.String.Empty
	''' <summary>
	''' The monthly amounts are indexed 1 to 12 through the default Month property. Each setter
	''' rounds its value to four places.
	''' </summary>
	Protected mdecJan As Decimal
	Protected mdecFeb As Decimal
	Protected mdecMar As Decimal
	Protected mdecApr As Decimal
	Protected mdecMay As Decimal
	Protected mdecJun As Decimal
	Protected mdecJul As Decimal
	Protected mdecAug As Decimal
	Protected mdecSep As Decimal
	Protected mdecOct As Decimal
	Protected mdecNov As Decimal
	Protected mdecDec As Decimal
	''' <summary>
	''' BudgetType is checked against the static BudgetType list during validation. The value 3
	''' switches the monthly and date-range calculations to use Yearly.
	''' </summary>
	Protected mintBudgetType As Integer
	Protected mdecYearly As Decimal
	Protected mstrNotes As String = System.String.Empty
#End Region

#Region "Constants"
	''' <summary>
	''' These are the range bounds used by IsValidForInsertUpdateGen. Every pair is 0 to
	''' 99999999.99, and the same bounds are passed to SetError in both the range error and the
	''' decimals error.
	''' </summary>
	Friend Const mcdecJanMinValue As Decimal = 0D
	Friend Const mcdecJanMaxValue As Decimal = 99999999.99D
	Friend Const mcdecFebMinValue As Decimal = 0D
	Friend Const mcdecFebMaxValue As Decimal = 99999999.99D
	Friend Const mcdecMarMinValue As Decimal = 0D
	Friend Const mcdecMarMaxValue As Decimal = 99999999.99D
	Friend Const mcdecAprMinValue As Decimal = 0D
	Friend Const mcdecAprMaxValue As Decimal = 99999999.99D
	Friend Const mcdecMayMinValue As Decimal = 0D
	Friend Const mcdecMayMaxValue As Decimal = 99999999.99D
	Friend Const mcdecJunMinValue As Decimal = 0D
	Friend Const mcdecJunMaxValue As Decimal = 99999999.99D
	Friend Const mcdecJulMinValue As Decimal = 0D
	Friend Const mcdecJulMaxValue As Decimal = 99999999.99D
	Friend Const mcdecAugMinValue As Decimal = 0D
	Friend Const mcdecAugMaxValue As Decimal = 99999999.99D
	Friend Const mcdecSepMinValue As Decimal = 0D
	Friend Const mcdecSepMaxValue As Decimal = 99999999.99D
	Friend Const mcdecOctMinValue As Decimal = 0D
	Friend Const mcdecOctMaxValue As Decimal = 99999999.99D
	Friend Const mcdecNovMinValue As Decimal = 0D
	Friend Const mcdecNovMaxValue As Decimal = 99999999.99D
	Friend Const mcdecDecMinValue As Decimal = 0D
	Friend Const mcdecDecMaxValue As Decimal = 99999999.99D
	Friend Const mcdecYearlyMinValue As Decimal = 0D
	Friend Const mcdecYearlyMaxValue As Decimal = 99999999.99D

	''' <summary>
	''' Each member identifies a field to SetError, so the caller can tell which input failed. The
	''' values run consecutively from RowID through Notes.
	''' </summary>
	Friend Enum menmFields As Integer
		RowID = 116
		BudgetID = 117
		FiscalYearID = 118
		AccountID = 119
		Jan = 120
		Feb = 121
		Mar = 122
		Apr = 123
		May = 124
		Jun = 125
		Jul = 126
		Aug = 127
		Sep = 128
		Oct = 129
		Nov = 130
		Dec = 131
		BudgetType = 132
		Yearly = 133
		Notes = 134
	End Enum
#End Region

#Region "Properties"
	Public Property RowID As String
		Get
			Return mstrRowID
		End Get
		Set(sValue As String)
			' Nothing becomes empty and anything else is trimmed. An all-space ID therefore ends
			' up empty, which the required-key checks then reject.
			If sValue Is Nothing Then mstrRowID = System.String.Empty Else mstrRowID = sValue.Trim
		End Set
	End Property

	Public Property BudgetID As String
		Get
			Return mstrBudgetID
		End Get
		Set(sValue As String)
			If sValue Is Nothing Then mstrBudgetID = System.String.Empty Else mstrBudgetID = sValue.Trim
		End Set
	End Property

	Public Property FiscalYearID As String
		Get
			Return mstrFiscalYearID
		End Get
		Set(sValue As String)
			If sValue Is Nothing Then mstrFiscalYearID = System.String.Empty Else mstrFiscalYearID = sValue.Trim
		End Set
	End Property

	Public Property AccountID As String
		Get
			Return mstrAccountID
		End Get
		Set(sValue As String)
			If sValue Is Nothing Then mstrAccountID = System.String.Empty Else mstrAccountID = sValue.Trim
		End Set
	End Property

	Public Property Jan As Decimal
		Get
			Return mdecJan
		End Get
		Set(decValue As Decimal)
			' Math.Round with no mode uses banker's rounding: 1.23445 becomes 1.2344 and 1.23455
			' becomes 1.2346. Validation later checks the stored value against two decimal places.
			mdecJan = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Feb As Decimal
		Get
			Return mdecFeb
		End Get
		Set(decValue As Decimal)
			mdecFeb = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Mar As Decimal
		Get
			Return mdecMar
		End Get
		Set(decValue As Decimal)
			mdecMar = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Apr As Decimal
		Get
			Return mdecApr
		End Get
		Set(decValue As Decimal)
			mdecApr = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property May As Decimal
		Get
			Return mdecMay
		End Get
		Set(decValue As Decimal)
			mdecMay = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Jun As Decimal
		Get
			Return mdecJun
		End Get
		Set(decValue As Decimal)
			mdecJun = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Jul As Decimal
		Get
			Return mdecJul
		End Get
		Set(decValue As Decimal)
			mdecJul = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Aug As Decimal
		Get
			Return mdecAug
		End Get
		Set(decValue As Decimal)
			mdecAug = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Sep As Decimal
		Get
			Return mdecSep
		End Get
		Set(decValue As Decimal)
			mdecSep = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Oct As Decimal
		Get
			Return mdecOct
		End Get
		Set(decValue As Decimal)
			mdecOct = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Nov As Decimal
		Get
			Return mdecNov
		End Get
		Set(decValue As Decimal)
			mdecNov = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Dec As Decimal
		Get
			Return mdecDec
		End Get
		Set(decValue As Decimal)
			mdecDec = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property BudgetType As Integer
		Get
			Return mintBudgetType
		End Get
		Set(intValue As Integer)
			mintBudgetType = intValue
		End Set
	End Property

	Public Property Yearly As Decimal
		Get
			Return mdecYearly
		End Get
		Set(decValue As Decimal)
			mdecYearly = Math.Round(decValue, 4)
		End Set
	End Property

	Public Property Notes As String
		Get
			Return mstrNotes
		End Get
		Set(sValue As String)
			If sValue Is Nothing Then mstrNotes = System.String.Empty Else mstrNotes = sValue.Trim
		End Set
	End Property

	''' <summary>
	''' Adds all twelve months and Yearly together, whatever the BudgetType. For example, months all
	''' 0 and Yearly 1200 give 1200. UserCheck relies on this sum.
	''' </summary>
	Public ReadOnly Property Total As Decimal
		Get
			Return Jan + Feb + Mar + Apr + May + Jun + Jul + Aug + Sep + Oct + Nov + Dec + Yearly
		End Get
	End Property

	''' <summary>
	''' This is the default property, so obj(5) reads or writes May. Any index other than 1 to 11,
	''' such as 0, 13 or -1, falls to Case Else and reads or writes Dec. Writes go through the month
	''' setters, so rounding still applies.
	''' </summary>
	Default Public Property Month(intMonth As Integer) As Decimal
		Get
			Select Case intMonth
				Case 1
					Return Jan
				Case 2
					Return Feb
				Case 3
					Return Mar
				Case 4
					Return Apr
				Case 5
					Return May
				Case 6
					Return Jun
				Case 7
					Return Jul
				Case 8
					Return Aug
				Case 9
					Return Sep
				Case 10
					Return Oct
				Case 11
					Return Nov
				Case Else
					Return Dec
			End Select
		End Get
		Set(decValue As Decimal)
			Select Case intMonth
				Case 1
					Jan = decValue
				Case 2
					Feb = decValue
				Case 3
					Mar = decValue
				Case 4
					Apr = decValue
				Case 5
					May = decValue
				Case 6
					Jun = decValue
				Case 7
					Jul = decValue
				Case 8
					Aug = decValue
				Case 9
					Sep = decValue
				Case 10
					Oct = decValue
				Case 11
					Nov = decValue
				Case Else
					Dec = decValue
			End Select
		End Set
	End Property

	''' <summary>
	''' With BudgetType 3 the month index is ignored, and every month returns utlCmn.Round(Yearly /
	''' 12). Otherwise the amount comes from Month, so an out-of-range index yields Dec.
	''' </summary>
	Public ReadOnly Property ValueByMonth(intMonth As Integer) As Decimal
		Get
			If BudgetType = 3 Then
				Return utlCmn.Round(Yearly / 12)
			Else
				Return Month(intMonth)
			End If
		End Get
	End Property

	Public ReadOnly Property TotalByDateRange(objFiscal As clsGXFiscalYears, dteStart As DateTime, dteEnd As DateTime) As Decimal
		Get
			' When the range matches the fiscal year's begin and end exactly, Yearly is returned
			' unsplit. This avoids summing twelve divided shares. All three conditions must hold.
			If BudgetType = 3 AndAlso objFiscal.FiscalYearBegin = dteStart And objFiscal.FiscalYearEnd = dteEnd Then
				Return Yearly
			Else
				Dim decTotal As Decimal
				decTotal = 0D
				' Steps one month at a time from dteStart while it is before dteEnd. Jan 1 to Mar
				' 31 visits Jan, Feb and Mar, giving three months. Jan 15 to Feb 10 visits only
				' Jan. AddMonths clamps the day, so Jan 31 steps to the end of Feb, and every
				' later step keeps that smaller day.
				While dteStart < dteEnd
					If BudgetType = 3 Then
						' Yearly / 12 is added unrounded on each pass. Rounding happens once at
						' the end rather than per month, unlike ValueByMonth.
						decTotal = decTotal + Yearly / 12
					Else
						' The slot is picked by calendar month number, so a range longer than
						' twelve months adds the same month's amount again.
						decTotal = decTotal + Month(dteStart.Month)
					End If
					dteStart = dteStart.AddMonths(1)
				End While
				Return utlCmn.Round(decTotal)
			End If
		End Get
	End Property
#End Region

#Region "Validations"
	''' <summary>
	''' The checks run in a fixed order and the function exits on the first failure, so only one
	''' error is reported per call. Foreign-key lookups run before the numeric checks.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean
		IsValidForInsertUpdateGen = False

		Dim objOld As clsGXBudget = Nothing

		' An ID may be empty or exactly 36 characters, the length of a hyphenated GUID string.
		' Only the length is tested, not the characters.
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
			Exit Function
		End If

		If (Len(mstrBudgetID) <> 0) And (Len(mstrBudgetID) <> 36) Then
			SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.BudgetID, "BudgetID", "", "")
			Exit Function
		End If

		If (Len(mstrFiscalYearID) <> 0) And (Len(mstrFiscalYearID) <> 36) Then
			SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.FiscalYearID, "FiscalYearID", "", "")
			Exit Function
		End If

		' An empty FiscalYearID passes the length test above, so this separate check makes the key
		' mandatory.
		If mstrFiscalYearID = String.Empty Then
			SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.FiscalYearID, "FiscalYearID", "", "")
			Exit Function
		End If

		' GetFiscalYear loads the record through prvGXFiscalYears.GetByKey. A Nothing result means
		' no matching fiscal year was found.
		If GetFiscalYear() Is Nothing Then
			SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.FiscalYearID, "FiscalYearID", System.String.Empty, System.String.Empty)
			Exit Function
		End If

		If (Len(mstrAccountID) <> 0) And (Len(mstrAccountID) <> 36) Then
			SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccountID, "AccountID", "", "")
			Exit Function
		End If

		If mstrAccountID = String.Empty Then
			SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AccountID, "AccountID", "", "")
			Exit Function
		End If

		' The account is fetched once and kept, because the class-code test below needs it as well
		' as the existence check.
		Dim objAccount As clsGXAccounts = Me.GetAccount

		If objAccount Is Nothing Then
			SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccountID, "AccountID", System.String.Empty, System.String.Empty)
			Exit Function
		End If

		' InStr returns 0 only when ClassCode is not a substring of "PDSHT". Single letters from
		' that string pass, and so do runs such as "DS". By VB rules an empty ClassCode returns 1
		' and passes.
		If InStr("PDSHT", objAccount.ClassCode) = 0 Then
			SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccountID, "AccountID", "", "")
			Exit Function
		End If

		' Each month gets a range test before a decimals test. For example, 100000000 fails with
		' NumericValueInvalid, while 12.345 passes the range and is then checked by
		' utlCmn.CheckDecimals against two places.
		If (mdecJan < mcdecJanMinValue) Or (mdecJan > mcdecJanMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Jan, "Jan", mcdecJanMinValue.ToString(), mcdecJanMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecJan, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Jan, "Jan", mcdecJanMinValue.ToString(), mcdecJanMaxValue.ToString())
			Exit Function
		End If

		If (mdecFeb < mcdecFebMinValue) Or (mdecFeb > mcdecFebMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Feb, "Feb", mcdecFebMinValue.ToString(), mcdecFebMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecFeb, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Feb, "Feb", mcdecFebMinValue.ToString(), mcdecFebMaxValue.ToString())
			Exit Function
		End If

		If (mdecMar < mcdecMarMinValue) Or (mdecMar > mcdecMarMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Mar, "Mar", mcdecMarMinValue.ToString(), mcdecMarMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecMar, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Mar, "Mar", mcdecMarMinValue.ToString(), mcdecMarMaxValue.ToString())
			Exit Function
		End If

		If (mdecApr < mcdecAprMinValue) Or (mdecApr > mcdecAprMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Apr, "Apr", mcdecAprMinValue.ToString(), mcdecAprMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecApr, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Apr, "Apr", mcdecAprMinValue.ToString(), mcdecAprMaxValue.ToString())
			Exit Function
		End If

		If (mdecMay < mcdecMayMinValue) Or (mdecMay > mcdecMayMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.May, "May", mcdecMayMinValue.ToString(), mcdecMayMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecMay, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.May, "May", mcdecMayMinValue.ToString(), mcdecMayMaxValue.ToString())
			Exit Function
		End If

		If (mdecJun < mcdecJunMinValue) Or (mdecJun > mcdecJunMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Jun, "Jun", mcdecJunMinValue.ToString(), mcdecJunMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecJun, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Jun, "Jun", mcdecJunMinValue.ToString(), mcdecJunMaxValue.ToString())
			Exit Function
		End If

		If (mdecJul < mcdecJulMinValue) Or (mdecJul > mcdecJulMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Jul, "Jul", mcdecJulMinValue.ToString(), mcdecJulMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecJul, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Jul, "Jul", mcdecJulMinValue.ToString(), mcdecJulMaxValue.ToString())
			Exit Function
		End If

		If (mdecAug < mcdecAugMinValue) Or (mdecAug > mcdecAugMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Aug, "Aug", mcdecAugMinValue.ToString(), mcdecAugMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecAug, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Aug, "Aug", mcdecAugMinValue.ToString(), mcdecAugMaxValue.ToString())
			Exit Function
		End If

		If (mdecSep < mcdecSepMinValue) Or (mdecSep > mcdecSepMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Sep, "Sep", mcdecSepMinValue.ToString(), mcdecSepMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecSep, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Sep, "Sep", mcdecSepMinValue.ToString(), mcdecSepMaxValue.ToString())
			Exit Function
		End If

		If (mdecOct < mcdecOctMinValue) Or (mdecOct > mcdecOctMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Oct, "Oct", mcdecOctMinValue.ToString(), mcdecOctMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecOct, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Oct, "Oct", mcdecOctMinValue.ToString(), mcdecOctMaxValue.ToString())
			Exit Function
		End If

		If (mdecNov < mcdecNovMinValue) Or (mdecNov > mcdecNovMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Nov, "Nov", mcdecNovMinValue.ToString(), mcdecNovMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecNov, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Nov, "Nov", mcdecNovMinValue.ToString(), mcdecNovMaxValue.ToString())
			Exit Function
		End If

		If (mdecDec < mcdecDecMinValue) Or (mdecDec > mcdecDecMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Dec, "Dec", mcdecDecMinValue.ToString(), mcdecDecMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecDec, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Dec, "Dec", mcdecDecMinValue.ToString(), mcdecDecMaxValue.ToString())
			Exit Function
		End If

		' BudgetType must be a value known to mgrGXStatic for the BudgetType list; any other
		' integer is rejected.
		If mgrGXStatic.StExists(mgrGXStatic.genmIStatic.BudgetType, mintBudgetType) = False Then
			SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.BudgetType, "BudgetType", System.String.Empty, System.String.Empty)
			Exit Function
		End If

		If (mdecYearly < mcdecYearlyMinValue) Or (mdecYearly > mcdecYearlyMaxValue) Then
			SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Yearly, "Yearly", mcdecYearlyMinValue.ToString(), mcdecYearlyMaxValue.ToString())
			Exit Function
		End If
		If utlCmn.CheckDecimals(mdecYearly, 2) = False Then
			SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Yearly, "Yearly", mcdecYearlyMinValue.ToString(), mcdecYearlyMaxValue.ToString())
			Exit Function
		End If


		' Finds an existing budget with the same FiscalYearID and AccountID. If its RowID differs
		' from this one the pair counts as taken; a matching RowID means the record is being
		' compared with itself during an update. The error is reported against FiscalYearID but
		' names both fields.
		objOld = prvGXBudget.GetByFiscalYearIDAccountID(mstrFiscalYearID, mstrAccountID)
		If (objOld Is Nothing) = False Then
			If objOld.RowID <> mstrRowID Then
				SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecordMulti, menmFields.FiscalYearID, "FiscalYearID, AccountID", "", "")
				Exit Function
			End If
		End If

		Return True
	End Function

	''' <summary>
	''' The existence check for delete is keyed on BudgetID, not RowID.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean
		IsValidForDeleteGen = False

		If prvGXBudget.Exists(mstrBudgetID) = False Then
			SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
			Exit Function
		End If

		Return True
	End Function

	''' <summary>
	''' Insert and update run the same sequence: the generated checks first, then UserCheck, so
	''' UserCheck only sees amounts already in range.
	''' </summary>
	Public Function IsValidForInsert() As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		If Not UserCheck() Then Return False
		Return True
	End Function

	Public Function IsValidForUpdate() As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		If Not UserCheck() Then Return False
		Return True
	End Function

	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then Return False
		Return True
	End Function

	''' <summary>
	''' All amounts are already known to be non-negative here, so Total &lt;= 0 means every amount
	''' is zero. At least one month or Yearly must be positive.
	''' </summary>
	Private Function UserCheck() As Boolean
		If Total <= 0D Then
			SetError(utlMsgBase.Budget.BudgetAmountRequired, "", "", "")
			Return False
		End If
		Return True
	End Function

#End Region

#Region "Referential Integrity"
	Public Function GetFiscalYear() As clsGXFiscalYears
		' An empty ID returns Nothing without calling the provider. Otherwise the record comes
		' from prvGXFiscalYears.GetByKey.
		If mstrFiscalYearID = String.Empty Then Return Nothing Else Return (prvGXFiscalYears.GetByKey(mstrFiscalYearID))
	End Function

	Public Function GetAccount() As clsGXAccounts
		If mstrAccountID = String.Empty Then Return Nothing Else Return (prvGXAccounts.GetByKey(mstrAccountID))
	End Function

	''' <summary>
	''' GetListKey returns BudgetID, and GetAlternateListKey returns AccountID.
	''' </summary>
	Public Function GetListKey() As String
		Return mstrBudgetID
	End Function

	Public Function GetAlternateListKey() As String
		Return mstrAccountID
	End Function

#End Region

#Region "Fiscal Year"
	Public Sub ClearOutOfFiscalAmounts()
		' Loads the fiscal year by the current FiscalYearID through mgrGXFiscalYears and passes it
		' to the overload below, so FiscalYearID must be set first.
		Dim objFiscal As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(FiscalYearID)
		ClearOutOfFiscalAmounts(objFiscal)
	End Sub

	''' <summary>
	''' Collects the calendar month numbers from FiscalYearBegin, stepping monthly while before
	''' FiscalYearEnd, then zeroes every month not collected. Apr 1 to Sep 30 keeps Apr through Sep
	''' and clears Jan to Mar and Oct to Dec. Yearly is never touched.
	''' </summary>
	Public Sub ClearOutOfFiscalAmounts(objFiscal As clsGXFiscalYears)
		Dim dteCurrent As DateTime = objFiscal.FiscalYearBegin
		Dim dteEnd As DateTime = objFiscal.FiscalYearEnd
		Dim lstMonths As New List(Of Integer)
		While dteCurrent < dteEnd
			lstMonths.Add(dteCurrent.Month)
			dteCurrent = dteCurrent.AddMonths(1)
		End While
		For intMonth As Integer = 1 To 12
			If Not lstMonths.Contains(intMonth) Then
				' Writes through the default Month property, so the month setter receives the
				' zero.
				Month(intMonth) = 0D
			End If
		Next
	End Sub
#End Region

#Region "New and Ovreride Methods"
	''' <summary>
	''' MemberwiseClone copies every field. All fields are value types or immutable strings, so
	''' changing the copy's properties does not affect the original.
	''' </summary>
	Public Function Clone() As clsGXBudget
		Return DirectCast(MemberwiseClone, clsGXBudget)
	End Function

	Public Sub New()
	End Sub

	''' <summary>
	''' Assigns the fields directly, bypassing the setters, so values are stored without trimming,
	''' Nothing replacement or rounding. RowID and BudgetID stay empty.
	''' </summary>
	Sub New(strFiscalYearID As String, strAccountID As String, decJan As Decimal, decFeb As Decimal, decMar As Decimal, decApr As Decimal, _
			decMay As Decimal, decJun As Decimal, decJul As Decimal, decAug As Decimal, decSep As Decimal, decOct As Decimal, decNov As Decimal, _
			decDec As Decimal, intBudgetType As Integer, decYearly As Decimal, strNotes As String)
		mstrFiscalYearID = strFiscalYearID
		mstrAccountID = strAccountID
		mdecJan = decJan
		mdecFeb = decFeb
		mdecMar = decMar
		mdecApr = decApr
		mdecMay = decMay
		mdecJun = decJun
		mdecJul = decJul
		mdecAug = decAug
		mdecSep = decSep
		mdecOct = decOct
		mdecNov = decNov
		mdecDec = decDec
		mintBudgetType = intBudgetType
		mdecYearly = decYearly
		mstrNotes = strNotes
	End Sub
#End Region

End Class
