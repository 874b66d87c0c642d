''' <summary>
''' Settings row for the benchmarking reports. Validation stops at the first rule that fails, so
''' each call raises at most one SetError.
''' </summary>
Friend Class clsGXBenchmarkingSettings
	Inherits Object

#Region " Base Class Support "

	''' <summary>
	''' Held as text; the insert/update check accepts only an empty value or exactly 36 characters.
	''' A 35-character value fails with code -1175107497.
	''' </summary>
	Protected mstrRowID As String = String.Empty

	''' <summary>
	''' This value is returned by GetListKey and is the only value IsValidForDeleteGen looks up. It
	''' follows the same length rule as RowID: empty or exactly 36 characters.
	''' </summary>
	Protected mstrBenchmarkingSettingID As String = String.Empty

	''' <summary>
	''' String fields without an initializer start as Nothing rather than empty until they are set
	''' through a property or the constructor.
	''' </summary>
	Protected mstrFinancialRatiosAccountingMethod As String

	''' <summary>
	''' Validation passes this string to StExists with the genmSStatic.BalanceSource list, so it
	''' must be one of that list's codes.
	''' </summary>
	Protected mstrFinancialRatiosBalanceSource As String 'Value from e_BalanceSource enum

	''' <summary>
	''' Assigning Nothing gives the default Date, 1 January 0001, which is below the 1900 floor. A
	''' new instance therefore fails this date rule until a real date is set.
	''' </summary>
	Protected mdtmFinancialRatiosEndDate As Date = Nothing

	Protected mblnFinancialRatiosShowFiveYear As Boolean

	Protected mstrProductionUnitCostingReportType As String

	Protected mstrProductionUnitCostingMethod As String

	''' <summary>
	''' The setter rounds this value to three places. Validation then keeps it within 0 to
	''' 99999999.999 inclusive.
	''' </summary>
	Protected mdecProductionUnitCostingQuantity As Decimal

	''' <summary>
	''' Unlike the other code fields, this label starts as an empty string, so its length check sees
	''' 0 before any value is set.
	''' </summary>
	Protected mstrProductionUnitCostingQuantityLabel As String = String.Empty

	Protected mblnProductionUnitCostingShowFiveYear As Boolean

	''' <summary>
	''' This ID is required for insert and update. It must be 36 characters and resolve through
	''' prvGXFiscalYears.GetByKey.
	''' </summary>
	Protected mstrProductionUnitCostingFiscalYearID As String = String.Empty

	Protected mdtmAverageSalePriceStartDate As Date = Nothing

	Protected mdtmAverageSalePriceEndDate As Date = Nothing

	Protected mblnAverageSalePriceShowZero As Boolean

	Protected mblnAverageSalePriceShowFiveYear As Boolean

	Protected mblnEfficiencyMeasuresShowFiveYear As Boolean

	Protected mstrEfficiencyMeasuresAccountingMethod As String

	Protected mblnEfficiencyMeasuresShowChart As Boolean

	''' <summary>
	''' This ID is optional. Empty skips the commodity lookup, while a 36-character value must
	''' resolve through prvGXCommodities.GetByKey.
	''' </summary>
	Protected mstrCostOfProductionCommodityID As String = String.Empty

	''' <summary>
	''' The default 0 is below the minimum of 1, so validation fails until a positive quantity is
	''' set.
	''' </summary>
	Protected mintCostOfProductionQuantity As Integer

	''' <summary>
	''' The default 0 is outside 1900 to 2999, so validation fails until a year is set.
	''' </summary>
	Protected mintCostOfProductionCropYear As Integer

#End Region

#Region " Base Class Properties "

	''' <summary>
	''' Nothing becomes an empty string and other values are trimmed, so " x " is stored as "x". A
	''' stored 36-character RowID therefore never has outer spaces.
	''' </summary>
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

	''' <summary>
	''' This setter normalizes the value the same way as RowID. The trimmed value is what GetListKey
	''' returns and what the delete check passes to prvGXBenchmarkingSettings.Exists.
	''' </summary>
	Public Property BenchmarkingSettingID() As String
		Get
			Return mstrBenchmarkingSettingID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrBenchmarkingSettingID = String.Empty
			Else
				mstrBenchmarkingSettingID = Value.Trim
			End If
		End Set
	End Property

	''' <summary>
	''' The trimmed value is what StExists checks against the genmSStatic.AccountingMethod list
	''' during insert/update validation.
	''' </summary>
	Public Property FinancialRatiosAccountingMethod() As String
		Get
			Return mstrFinancialRatiosAccountingMethod
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrFinancialRatiosAccountingMethod = String.Empty
			Else
				mstrFinancialRatiosAccountingMethod = Value.Trim
			End If
		End Set
	End Property

	''' <summary>
	''' Trimming here matters because StExists compares the stored text. A value with a trailing
	''' space set through this property is stored without it.
	''' </summary>
	Public Property FinancialRatiosBalanceSource() As String
		Get
			Return mstrFinancialRatiosBalanceSource
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrFinancialRatiosBalanceSource = String.Empty
			Else
				mstrFinancialRatiosBalanceSource = Value.Trim
			End If
		End Set
	End Property

	''' <summary>
	''' Any date is stored unchanged, including dates before 1900. The floor is enforced only when
	''' IsValidForInsertUpdateGen runs.
	''' </summary>
	Public Property FinancialRatiosEndDate() As Date
		Get
			Return mdtmFinancialRatiosEndDate
		End Get
		Set(ByVal Value As Date)
			mdtmFinancialRatiosEndDate = Value
		End Set
	End Property

	''' <summary>
	''' No validation rule reads this flag or any other Boolean flag in the class, so every
	''' True/False combination passes.
	''' </summary>
	Public Property FinancialRatiosShowFiveYear() As Boolean
		Get
			Return mblnFinancialRatiosShowFiveYear
		End Get
		Set(ByVal Value As Boolean)
			mblnFinancialRatiosShowFiveYear = Value
		End Set
	End Property

	''' <summary>
	''' The trimmed value is checked against genmSStatic.ReportOption, the only field that uses that
	''' list.
	''' </summary>
	Public Property ProductionUnitCostingReportType() As String
		Get
			Return mstrProductionUnitCostingReportType
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrProductionUnitCostingReportType = String.Empty
			Else
				mstrProductionUnitCostingReportType = Value.Trim
			End If
		End Set
	End Property

	''' <summary>
	''' Despite its different name, this field is validated against the same
	''' genmSStatic.AccountingMethod list as the two AccountingMethod fields.
	''' </summary>
	Public Property ProductionUnitCostingMethod() As String
		Get
			Return mstrProductionUnitCostingMethod
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrProductionUnitCostingMethod = String.Empty
			Else
				mstrProductionUnitCostingMethod = Value.Trim
			End If
		End Set
	End Property

	''' <summary>
	''' Math.Round on Decimal rounds ties to even, so 0.0005 becomes 0.000 and 0.0015 becomes 0.002.
	''' Rounding runs before the range check, so -0.0004 becomes 0 and passes, while -0.0006 becomes
	''' -0.001 and fails.
	''' </summary>
	Public Property ProductionUnitCostingQuantity() As Decimal
		Get
			Return mdecProductionUnitCostingQuantity
		End Get
		Set(ByVal Value As Decimal)
			' Three decimal places are kept, the same as the maximum 99999999.999. For example,
			' 1.23456 is stored as 1.235.
			mdecProductionUnitCostingQuantity = Math.Round(Value, 3)
		End Set
	End Property

	''' <summary>
	''' Trimming happens before the 10-character limit is checked, so " abcdefghij " (12 characters)
	''' is stored as 10 characters and passes. Nothing becomes an empty label, which is allowed.
	''' </summary>
	Public Property ProductionUnitCostingQuantityLabel() As String
		Get
			Return mstrProductionUnitCostingQuantityLabel
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrProductionUnitCostingQuantityLabel = String.Empty
			Else
				mstrProductionUnitCostingQuantityLabel = Value.Trim
			End If
		End Set
	End Property

	Public Property ProductionUnitCostingShowFiveYear() As Boolean
		Get
			Return mblnProductionUnitCostingShowFiveYear
		End Get
		Set(ByVal Value As Boolean)
			mblnProductionUnitCostingShowFiveYear = Value
		End Set
	End Property

	''' <summary>
	''' A whitespace-only value trims to empty and then fails the required-field check with code
	''' 1067296858.
	''' </summary>
	Public Property ProductionUnitCostingFiscalYearID() As String
		Get
			Return mstrProductionUnitCostingFiscalYearID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrProductionUnitCostingFiscalYearID = String.Empty
			Else
				mstrProductionUnitCostingFiscalYearID = Value.Trim
			End If
		End Set
	End Property

	''' <summary>
	''' Stored unchanged. Validation checks only that the start date is on or after 1 January 1900,
	''' not that it precedes AverageSalePriceEndDate.
	''' </summary>
	Public Property AverageSalePriceStartDate() As Date
		Get
			Return mdtmAverageSalePriceStartDate
		End Get
		Set(ByVal Value As Date)
			mdtmAverageSalePriceStartDate = Value
		End Set
	End Property

	''' <summary>
	''' Stored unchanged. For example, 31 December 1899 fails the floor check even when the start
	''' date is valid.
	''' </summary>
	Public Property AverageSalePriceEndDate() As Date
		Get
			Return mdtmAverageSalePriceEndDate
		End Get
		Set(ByVal Value As Date)
			mdtmAverageSalePriceEndDate = Value
		End Set
	End Property

	Public Property AverageSalePriceShowZero() As Boolean
		Get
			Return mblnAverageSalePriceShowZero
		End Get
		Set(ByVal Value As Boolean)
			mblnAverageSalePriceShowZero = Value
		End Set
	End Property

	Public Property AverageSalePriceShowFiveYear() As Boolean
		Get
			Return mblnAverageSalePriceShowFiveYear
		End Get
		Set(ByVal Value As Boolean)
			mblnAverageSalePriceShowFiveYear = Value
		End Set
	End Property

	Public Property EfficiencyMeasuresShowFiveYear() As Boolean
		Get
			Return mblnEfficiencyMeasuresShowFiveYear
		End Get
		Set(ByVal Value As Boolean)
			mblnEfficiencyMeasuresShowFiveYear = Value
		End Set
	End Property

	''' <summary>
	''' This is the third field checked against genmSStatic.AccountingMethod. It is also the last
	''' StExists check in validation.
	''' </summary>
	Public Property EfficiencyMeasuresAccountingMethod() As String
		Get
			Return mstrEfficiencyMeasuresAccountingMethod
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrEfficiencyMeasuresAccountingMethod = String.Empty
			Else
				mstrEfficiencyMeasuresAccountingMethod = Value.Trim
			End If
		End Set
	End Property

	Public Property EfficiencyMeasuresShowChart() As Boolean
		Get
			Return mblnEfficiencyMeasuresShowChart
		End Get
		Set(ByVal Value As Boolean)
			mblnEfficiencyMeasuresShowChart = Value
		End Set
	End Property

	''' <summary>
	''' A whitespace-only value trims to empty, which validation treats as no commodity, so no
	''' lookup is made.
	''' </summary>
	Public Property CostOfProductionCommodityID() As String
		Get
			Return mstrCostOfProductionCommodityID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				mstrCostOfProductionCommodityID = String.Empty
			Else
				mstrCostOfProductionCommodityID = Value.Trim
			End If
		End Set
	End Property

	''' <summary>
	''' The setter does not clamp the value. Values outside 1 to 99999999 are stored and rejected
	''' only by validation.
	''' </summary>
	Public Property CostOfProductionQuantity() As Integer
		Get
			Return mintCostOfProductionQuantity
		End Get
		Set(ByVal Value As Integer)
			mintCostOfProductionQuantity = Value
		End Set
	End Property

	''' <summary>
	''' The setter does not clamp the year. Validation compares it as an integer against 1900 and
	''' 2999 inclusive.
	''' </summary>
	Public Property CostOfProductionCropYear() As Integer
		Get
			Return mintCostOfProductionCropYear
		End Get
		Set(ByVal Value As Integer)
			mintCostOfProductionCropYear = Value
		End Set
	End Property

#End Region

#Region " field Enumeration "

	''' <summary>
	''' Codes 83 to 104 follow straight on from the bank reconciliation class (78 to 82) and must
	''' stay unique across both.
	''' </summary>
	Friend Enum menmFields

		''' <summary>
		''' Each member is passed to SetError to identify the failing field. Every member has the
		''' same name as its property.
		''' </summary>
		RowID = 83
		BenchmarkingSettingID = 84
		FinancialRatiosAccountingMethod = 85
		FinancialRatiosBalanceSource = 86
		FinancialRatiosEndDate = 87
		FinancialRatiosShowFiveYear = 88
		ProductionUnitCostingReportType = 89
		ProductionUnitCostingMethod = 90
		ProductionUnitCostingQuantity = 91
		ProductionUnitCostingQuantityLabel = 92
		ProductionUnitCostingShowFiveYear = 93
		ProductionUnitCostingFiscalYearID = 94
		AverageSalePriceStartDate = 95
		AverageSalePriceEndDate = 96
		AverageSalePriceShowZero = 97
		AverageSalePriceShowFiveYear = 98
		EfficiencyMeasuresShowFiveYear = 99
		EfficiencyMeasuresAccountingMethod = 100
		EfficiencyMeasuresShowChart = 101
		CostOfProductionCommodityID = 102
		CostOfProductionQuantity = 103
		CostOfProductionCropYear = 104

	End Enum

#End Region

#Region " Validation Support "

#Region " Constants "

	''' <summary>
	''' Zero is allowed for the unit costing quantity, while the cost of production quantity starts
	''' at 1.
	''' </summary>
	Friend Const mcdecProductionUnitCostingQuantityMinValue As [Decimal] = 0

	Friend Const mcdecProductionUnitCostingQuantityMaxValue As [Decimal] = 99999999.999

	Friend Const mcintProductionUnitCostingQuantityLabelMinLength As Integer = 0

	''' <summary>
	''' The label check compares Len of the stored, already-trimmed label against this value.
	''' </summary>
	Friend Const mcintProductionUnitCostingQuantityLabelMaxLength As Integer = 10

	''' <summary>
	''' The minimum is 1, so a cost of production quantity of zero fails, unlike the unit costing
	''' quantity.
	''' </summary>
	Friend Const mcintCostOfProductionQuantityMinValue As Integer = 1

	Friend Const mcintCostOfProductionQuantityMaxValue As Integer = 99999999

	''' <summary>
	''' This constant is also the year of the earliest allowed financial ratios end date and average
	''' sale price dates, so changing it moves those limits too.
	''' </summary>
	Friend Const mcintCostOfProductionCropYearMinValue As Integer = 1900

	''' <summary>
	''' The crop year is a plain integer: 2000 passes, while 1899 and 3000 fail.
	''' </summary>
	Friend Const mcintCostOfProductionCropYearMaxValue As Integer = 2999

#End Region

#Region " Member Functions "

	''' <summary>
	''' Rules run in the field order of the class, and the first rule that fails returns False.
	''' SetError receives an error code, the field's enum member and its name, plus the min and max
	''' as text for range rules or empty strings otherwise. Two rules call the lookup functions
	''' further down, so validation also depends on prvGXFiscalYears and prvGXCommodities.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean

		' Len of a Nothing string is 0 in Visual Basic, so an unset ID passes. Lengths 0 and 36
		' pass; any other length, such as 35 or 37, fails.
		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
			SetError(-1175107497, clsGXBenchmarkingSettings.menmFields.RowID, "RowID", "", "")
			Return False
		End If

		If Len(mstrBenchmarkingSettingID) <> 0 And Len(mstrBenchmarkingSettingID) <> 36 Then
			SetError(-1175107497, clsGXBenchmarkingSettings.menmFields.BenchmarkingSettingID, "BenchmarkingSettingID", "", "")
			Return False
		End If

		' Each code field must be found by StExists in its genmSStatic list. The AccountingMethod
		' list is shared by three fields.
		If StExists(genmSStatic.AccountingMethod, mstrFinancialRatiosAccountingMethod) = False Then
			SetError(-1443298289, clsGXBenchmarkingSettings.menmFields.FinancialRatiosAccountingMethod, "FinancialRatiosAccountingMethod", "", "")
			Return False
		End If

		' The balance source must be a code in the genmSStatic.BalanceSource list.
		If StExists(genmSStatic.BalanceSource, mstrFinancialRatiosBalanceSource) = False Then
			SetError(-1443298289, clsGXBenchmarkingSettings.menmFields.FinancialRatiosBalanceSource, "FinancialRatiosBalanceSource", "", "")
			Return False
		End If

		' The floor is 1 January of mcintCostOfProductionCropYearMinValue, i.e. 1 January 1900. An
		' unset Date (1 January 0001) fails.
		If mdtmFinancialRatiosEndDate < New Date(clsGXBenchmarkingSettings.mcintCostOfProductionCropYearMinValue, 1, 1) Then
			' Code -336118012 is shared by all three date-floor rules. The field enum member tells
			' them apart.
			SetError(-336118012, clsGXBenchmarkingSettings.menmFields.FinancialRatiosEndDate, "FinancialRatiosEndDate", "", "")
			Return False
		End If

		' The report type is checked against genmSStatic.ReportOption, not the AccountingMethod
		' list used by its neighbours.
		If StExists(genmSStatic.ReportOption, mstrProductionUnitCostingReportType) = False Then
			SetError(-1443298289, clsGXBenchmarkingSettings.menmFields.ProductionUnitCostingReportType, "ProductionUnitCostingReportType", "", "")
			Return False
		End If

		If StExists(genmSStatic.AccountingMethod, mstrProductionUnitCostingMethod) = False Then
			SetError(-1443298289, clsGXBenchmarkingSettings.menmFields.ProductionUnitCostingMethod, "ProductionUnitCostingMethod", "", "")
			Return False
		End If

		' Both bounds are inclusive, so 0 and 99999999.999 pass. The bounds are passed to SetError
		' as text, such as "0", for the message.
		If mdecProductionUnitCostingQuantity < clsGXBenchmarkingSettings.mcdecProductionUnitCostingQuantityMinValue Or mdecProductionUnitCostingQuantity > clsGXBenchmarkingSettings.mcdecProductionUnitCostingQuantityMaxValue Then
			SetError(-272612277, clsGXBenchmarkingSettings.menmFields.ProductionUnitCostingQuantity, "ProductionUnitCostingQuantity", clsGXBenchmarkingSettings.mcdecProductionUnitCostingQuantityMinValue.ToString, clsGXBenchmarkingSettings.mcdecProductionUnitCostingQuantityMaxValue.ToString)
			Return False
		End If

		' Up to 10 characters are allowed after the setter trims the label. An empty label is
		' accepted.
		If Len(mstrProductionUnitCostingQuantityLabel) > clsGXBenchmarkingSettings.mcintProductionUnitCostingQuantityLabelMaxLength Then
			SetError(1183093767, clsGXBenchmarkingSettings.menmFields.ProductionUnitCostingQuantityLabel, "ProductionUnitCostingQuantityLabel", "", "")
			Return False
		ElseIf Len(mstrProductionUnitCostingQuantityLabel) < 0 Then
			SetError(-474765871, clsGXBenchmarkingSettings.menmFields.ProductionUnitCostingQuantityLabel, "ProductionUnitCostingQuantityLabel", "", "")
			Return False
		End If

		' The fiscal year is required. An empty ID fails, and a 36-character ID must also be found
		' by GetProductionUnitCostingFiscalYear.
		If Len(mstrProductionUnitCostingFiscalYearID) <> 0 And Len(mstrProductionUnitCostingFiscalYearID) <> 36 Then
			' The order of these checks decides the error code. "abc" reports the length error,
			' only an empty ID reaches the required check, and only a 36-character ID reaches the
			' lookup.
			SetError(-1175107497, clsGXBenchmarkingSettings.menmFields.ProductionUnitCostingFiscalYearID, "ProductionUnitCostingFiscalYearID", "", "")
			Return False
		ElseIf mstrProductionUnitCostingFiscalYearID = String.Empty Then
			SetError(1067296858, clsGXBenchmarkingSettings.menmFields.ProductionUnitCostingFiscalYearID, "ProductionUnitCostingFiscalYearID", "", "")
			Return False
		ElseIf Me.GetProductionUnitCostingFiscalYear Is Nothing Then
			' A lookup that returns Nothing is reported with code 888933933. The commodity lookup
			' uses the same code, and the enum member distinguishes the two.
			SetError(888933933, clsGXBenchmarkingSettings.menmFields.ProductionUnitCostingFiscalYearID, "ProductionUnitCostingFiscalYearID", "", "")
			Return False
		End If

		' Start and end are each checked only against the floor; no rule here sets their order.
		If mdtmAverageSalePriceStartDate < New Date(clsGXBenchmarkingSettings.mcintCostOfProductionCropYearMinValue, 1, 1) Then
			SetError(-336118012, clsGXBenchmarkingSettings.menmFields.AverageSalePriceStartDate, "AverageSalePriceStartDate", "", "")
			Return False
		End If

		' The end date is checked independently of the start date. An end date earlier than the
		' start date still passes if both are on or after 1900.
		If mdtmAverageSalePriceEndDate < New Date(clsGXBenchmarkingSettings.mcintCostOfProductionCropYearMinValue, 1, 1) Then
			SetError(-336118012, clsGXBenchmarkingSettings.menmFields.AverageSalePriceEndDate, "AverageSalePriceEndDate", "", "")
			Return False
		End If

		' This field uses the same AccountingMethod list and error code -1443298289 as the other
		' code fields.
		If StExists(genmSStatic.AccountingMethod, mstrEfficiencyMeasuresAccountingMethod) = False Then
			SetError(-1443298289, clsGXBenchmarkingSettings.menmFields.EfficiencyMeasuresAccountingMethod, "EfficiencyMeasuresAccountingMethod", "", "")
			Return False
		End If

		' The commodity is optional. An empty ID passes without a lookup, and a 36-character ID
		' must be found by GetCostOfProductionCommodity.
		If Len(mstrCostOfProductionCommodityID) <> 0 And Len(mstrCostOfProductionCommodityID) <> 36 Then
			SetError(-1175107497, clsGXBenchmarkingSettings.menmFields.CostOfProductionCommodityID, "CostOfProductionCommodityID", "", "")
			Return False
		ElseIf mstrCostOfProductionCommodityID <> String.Empty Then
			If Me.GetCostOfProductionCommodity Is Nothing Then
				SetError(888933933, clsGXBenchmarkingSettings.menmFields.CostOfProductionCommodityID, "CostOfProductionCommodityID", "", "")
				Return False
			End If
		End If

		' Zero and negative values fail; 1 through 99999999 pass.
		If mintCostOfProductionQuantity < clsGXBenchmarkingSettings.mcintCostOfProductionQuantityMinValue Or mintCostOfProductionQuantity > clsGXBenchmarkingSettings.mcintCostOfProductionQuantityMaxValue Then
			SetError(-272612277, clsGXBenchmarkingSettings.menmFields.CostOfProductionQuantity, "CostOfProductionQuantity", clsGXBenchmarkingSettings.mcintCostOfProductionQuantityMinValue.ToString, clsGXBenchmarkingSettings.mcintCostOfProductionQuantityMaxValue.ToString)
			Return False
		End If

		' Both limits are inclusive: 1900 and 2999 pass, while 1899 and 3000 fail with code
		' -272612277 and the limits as text.
		If mintCostOfProductionCropYear < clsGXBenchmarkingSettings.mcintCostOfProductionCropYearMinValue Or mintCostOfProductionCropYear > clsGXBenchmarkingSettings.mcintCostOfProductionCropYearMaxValue Then
			SetError(-272612277, clsGXBenchmarkingSettings.menmFields.CostOfProductionCropYear, "CostOfProductionCropYear", clsGXBenchmarkingSettings.mcintCostOfProductionCropYearMinValue.ToString, clsGXBenchmarkingSettings.mcintCostOfProductionCropYearMaxValue.ToString)
			Return False
		End If

		' This is reached only after every rule above has passed, and in that case no SetError
		' call has been made.
		Return True

	End Function

	''' <summary>
	''' Field values play no part here. Only the existence of the stored row matters, so a row whose
	''' fields would fail insert/update validation can still pass this check.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean

		' Delete looks the row up by BenchmarkingSettingID, not by RowID.
		If prvGXBenchmarkingSettings.Exists(mstrBenchmarkingSettingID) <> True Then
			' This SetError call names no field and passes only empty strings after the code,
			' unlike every call in the insert/update rules.
			SetError(-1498521962, "", "", "")
			Return False
		End If

		Return True

	End Function

#End Region

#End Region

#Region " foreign table access "

	''' <summary>
	''' For an empty ID this returns Nothing without calling prvGXFiscalYears.
	''' </summary>
	Public Function GetProductionUnitCostingFiscalYear() As clsGXFiscalYears

		If mstrProductionUnitCostingFiscalYearID = String.Empty Then Return Nothing
		' The ID passed here is already trimmed and non-empty. Validation calls this only when the
		' ID is 36 characters long.
		Return prvGXFiscalYears.GetByKey(mstrProductionUnitCostingFiscalYearID)

	End Function

	Public Function GetCostOfProductionCommodity() As clsGXCommodities

		' With an empty ID this returns Nothing without calling prvGXCommodities. Validation never
		' calls it for an empty ID, so an empty ID is never reported as a failed lookup.
		If mstrCostOfProductionCommodityID = String.Empty Then Return Nothing
		Return prvGXCommodities.GetByKey(mstrCostOfProductionCommodityID)

	End Function

#End Region

#Region " Implementation of prmIListable "

	''' <summary>
	''' Lists key this object by BenchmarkingSettingID, not RowID. Before that ID is set, the key is
	''' an empty string.
	''' </summary>
	Public Function GetListKey() As String

		Return mstrBenchmarkingSettingID

	End Function

	''' <summary>
	''' MemberwiseClone returns Object, so DirectCast restores the type. Setting a property on the
	''' clone leaves the source unchanged.
	''' </summary>
	Public Function Clone() As clsGXBenchmarkingSettings

		' Every field is a String, Date, Decimal, Integer or Boolean, so this shallow copy shares
		' no mutable state with the source.
		Return DirectCast(MemberwiseClone(), clsGXBenchmarkingSettings)

	End Function

#End Region

#Region " Construction / Destruction / Initialisation "

	''' <summary>
	''' Fields are assigned directly, bypassing the setters. A label of "  kg  " keeps its spaces
	''' and counts 6 characters toward the limit of 10, and the quantity is not rounded.
	''' </summary>
	Public Sub New(ByVal strFinancialRatiosAccountingMethod As String, _
	 ByVal strFinancialRatiosBalanceSource As String, _
	 ByVal dtmFinancialRatiosEndDate As Date, _
	 ByVal blnFinancialRatiosShowFiveYear As Boolean, _
	 ByVal strProductionUnitCostingReportType As String, _
	 ByVal strProductionUnitCostingMethod As String, _
	 ByVal decProductionUnitCostingQuantity As Decimal, _
	 ByVal strProductionUnitCostingQuantityLabel As String, _
	 ByVal blnProductionUnitCostingShowFiveYear As Boolean, _
	 ByVal strProductionUnitCostingFiscalYearID As String, _
	 ByVal dtmAverageSalePriceStartDate As Date, _
	 ByVal dtmAverageSalePriceEndDate As Date, _
	 ByVal blnAverageSalePriceShowZero As Boolean, _
	 ByVal blnAverageSalePriceShowFiveYear As Boolean, _
	 ByVal blnEfficiencyMeasuresShowFiveYear As Boolean, _
	 ByVal strEfficiencyMeasuresAccountingMethod As String, _
	 ByVal blnEfficiencyMeasuresShowChart As Boolean, _
	 ByVal strCostOfProductionCommodityID As String, _
	 ByVal intCostOfProductionQuantity As Integer, _
	 ByVal intCostOfProductionCropYear As Integer)
		MyBase.New()

		' RowID and BenchmarkingSettingID are not constructor parameters, so they stay empty here.
		' A String argument of Nothing is stored as Nothing, not converted to an empty string.
		mstrFinancialRatiosAccountingMethod = strFinancialRatiosAccountingMethod
		mstrFinancialRatiosBalanceSource = strFinancialRatiosBalanceSource
		mdtmFinancialRatiosEndDate = dtmFinancialRatiosEndDate
		mblnFinancialRatiosShowFiveYear = blnFinancialRatiosShowFiveYear
		mstrProductionUnitCostingReportType = strProductionUnitCostingReportType
		mstrProductionUnitCostingMethod = strProductionUnitCostingMethod
		mdecProductionUnitCostingQuantity = decProductionUnitCostingQuantity
		mstrProductionUnitCostingQuantityLabel = strProductionUnitCostingQuantityLabel
		mblnProductionUnitCostingShowFiveYear = blnProductionUnitCostingShowFiveYear
		mstrProductionUnitCostingFiscalYearID = strProductionUnitCostingFiscalYearID
		mdtmAverageSalePriceStartDate = dtmAverageSalePriceStartDate
		mdtmAverageSalePriceEndDate = dtmAverageSalePriceEndDate
		mblnAverageSalePriceShowZero = blnAverageSalePriceShowZero
		mblnAverageSalePriceShowFiveYear = blnAverageSalePriceShowFiveYear
		mblnEfficiencyMeasuresShowFiveYear = blnEfficiencyMeasuresShowFiveYear
		mstrEfficiencyMeasuresAccountingMethod = strEfficiencyMeasuresAccountingMethod
		mblnEfficiencyMeasuresShowChart = blnEfficiencyMeasuresShowChart
		mstrCostOfProductionCommodityID = strCostOfProductionCommodityID
		mintCostOfProductionQuantity = intCostOfProductionQuantity
		mintCostOfProductionCropYear = intCostOfProductionCropYear

	End Sub

	''' <summary>
	''' All fields keep their defaults. The dates, the cost of production quantity and the crop year
	''' therefore fail validation until their properties are set.
	''' </summary>
	Public Sub New()
		MyBase.New()

	End Sub

#End Region

	''' <summary>
	''' Insert and update apply the same rules.
	''' </summary>
	Public Function IsValidForInsert() As Boolean

		If Not IsValidForInsertUpdateGen() Then Return False

		Return True

	End Function

	Public Function IsValidForUpdate() As Boolean

		Return IsValidForInsertUpdateGen()

	End Function

	Public Function IsValidForDelete() As Boolean

		' Only the existence of BenchmarkingSettingID is checked for delete, as defined in
		' IsValidForDeleteGen.
		Return IsValidForDeleteGen()

	End Function

End Class
