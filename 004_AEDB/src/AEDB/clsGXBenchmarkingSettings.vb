Namespace AEDB

''' <summary>
''' Holds one benchmarking settings record. String setters trim their input, and validation is done
''' on demand through the IsValidFor functions, which record a single numbered error through
''' glbError. Related fiscal year and commodity rows are looked up through prvGXFiscalYears and
''' prvGXCommodities by their 36-character IDs.
''' </summary>
Friend Class clsGXBenchmarkingSettings

	''' <summary>
	''' Starts empty, and the insert/update check accepts either an empty value or one of exactly 36
	''' characters.
	''' </summary>
	Protected mstrRowID As String = String.Empty
	''' <summary>
	''' Also serves as the list key returned by GetListKey and as the lookup key for delete
	''' validation.
	''' </summary>
	Protected mstrBenchmarkingSettingID As String = String.Empty
	''' <summary>
	''' The method, source and report-type strings start as Nothing rather than String.Empty. Only
	''' the property setters turn Nothing into an empty string.
	''' </summary>
	Protected mstrFinancialRatiosAccountingMethod As String
	Protected mstrFinancialRatiosBalanceSource As String
	''' <summary>
	''' Assigning Nothing to a Date gives its minimum value, so this field fails the 1900 floor
	''' until a real date is set.
	''' </summary>
	Protected mdtmFinancialRatiosEndDate As Date = Nothing
	Protected mblnFinancialRatiosShowFiveYear As Boolean
	Protected mstrProductionUnitCostingReportType As String
	Protected mstrProductionUnitCostingMethod As String
	''' <summary>
	''' The default of 0 already lies inside the 0 to 99999999 range below, so an unset quantity
	''' passes validation.
	''' </summary>
	Protected mintProductionUnitCostingQuantity As Integer
	''' <summary>
	''' These bounds are inclusive and are passed to glbError.SetError as text when the quantity is
	''' out of range.
	''' </summary>
	Friend Const mcintProductionUnitCostingQuantityMinValue As Integer = 0
	Friend Const mcintProductionUnitCostingQuantityMaxValue As Integer = 99999999
	Protected mstrProductionUnitCostingQuantityLabel As String = String.Empty
	Friend Const mcintProductionUnitCostingQuantityLabelMinLength As Integer = 0
	''' <summary>
	''' The maximum length is compared against the trimmed stored label, not against the raw value
	''' given to the setter.
	''' </summary>
	Friend Const mcintProductionUnitCostingQuantityLabelMaxLength As Integer = 10
	Protected mblnProductionUnitCostingShowFiveYear As Boolean
	Protected mstrProductionUnitCostingFiscalYearID As String = String.Empty
	Protected mdtmAverageSalePriceStartDate As Date = Nothing
	Protected mdtmAverageSalePriceEndDate As Date = Nothing
	Protected mblnAverageSalePriceShowZero As Boolean
	Protected mblnAverageSalePriceShowFiveYear As Boolean
	Protected mblnEfficiencyMeasuresShowFiveYear As Boolean
	Protected mstrEfficiencyMeasuresAccountingMethod As String
	Protected mblnEfficiencyMeasuresShowChart As Boolean
	Protected mstrCostOfProductionCommodityID As String = String.Empty
	Protected mintCostOfProductionQuantity As Integer
	''' <summary>
	''' The minimum of 1 means the default value of 0 is rejected.
	''' </summary>
	Friend Const mcintCostOfProductionQuantityMinValue As Integer = 1
	Friend Const mcintCostOfProductionQuantityMaxValue As Integer = 99999999
	Protected mintCostOfProductionCropYear As Integer
	''' <summary>
	''' The crop year range is inclusive. For example, 1900 and 2999 pass, while 1899 or 3000 record
	''' error 4752 with "1900" and "2999" as the bounds.
	''' </summary>
	Friend Const mcintCostOfProductionCropYearMinValue As Integer = 1900
	Friend Const mcintCostOfProductionCropYearMaxValue As Integer = 2999
	''' <summary>
	''' These numbers follow on from the bank reconciliation fields and are passed as literals to
	''' glbError.SetError during validation, so a change here must be matched there.
	''' </summary>
	Friend Enum menmFields
		''' <summary>
		''' Only the numbers of fields that IsValidForInsertUpdateGen checks appear there. The
		''' boolean fields (92, 97, 101, 102, 103, 105) are never passed, because no rule applies to
		''' them.
		''' </summary>
		RowID = 87
		BenchmarkingSettingID = 88
		FinancialRatiosAccountingMethod = 89
		FinancialRatiosBalanceSource = 90
		FinancialRatiosEndDate = 91
		FinancialRatiosShowFiveYear = 92
		ProductionUnitCostingReportType = 93
		ProductionUnitCostingMethod = 94
		ProductionUnitCostingQuantity = 95
		ProductionUnitCostingQuantityLabel = 96
		ProductionUnitCostingShowFiveYear = 97
		ProductionUnitCostingFiscalYearID = 98
		AverageSalePriceStartDate = 99
		AverageSalePriceEndDate = 100
		AverageSalePriceShowZero = 101
		AverageSalePriceShowFiveYear = 102
		EfficiencyMeasuresShowFiveYear = 103
		EfficiencyMeasuresAccountingMethod = 104
		EfficiencyMeasuresShowChart = 105
		CostOfProductionCommodityID = 106
		CostOfProductionQuantity = 107
		CostOfProductionCropYear = 108
	End Enum
	''' <summary>
	''' This is the pattern for every string property: Nothing is stored as String.Empty, and
	''' anything else is trimmed. For example, " abc " is stored as "abc", so the length and lookup
	''' checks later see the trimmed text.
	''' </summary>
	Public Property RowID As String
		Get
			Return mstrRowID
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrRowID = String.Empty
			Else
				mstrRowID = Value.Trim
			End If
		End Set
	End Property
	Public Property BenchmarkingSettingID As String
		Get
			Return mstrBenchmarkingSettingID
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrBenchmarkingSettingID = String.Empty
			Else
				mstrBenchmarkingSettingID = Value.Trim
			End If
		End Set
	End Property
	''' <summary>
	''' The value read here is the one passed to mgrGXStatic.StExists against the AccountingMethod
	''' list during validation.
	''' </summary>
	Public Property FinancialRatiosAccountingMethod As String
		Get
			Return mstrFinancialRatiosAccountingMethod
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrFinancialRatiosAccountingMethod = String.Empty
			Else
				mstrFinancialRatiosAccountingMethod = Value.Trim
			End If
		End Set
	End Property
	Public Property FinancialRatiosBalanceSource As String
		Get
			Return mstrFinancialRatiosBalanceSource
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrFinancialRatiosBalanceSource = String.Empty
			Else
				mstrFinancialRatiosBalanceSource = Value.Trim
			End If
		End Set
	End Property
	''' <summary>
	''' The setter accepts any date and does no range check. Values before 1900 are stored and only
	''' rejected later, by IsValidForInsertUpdateGen with error 3362.
	''' </summary>
	Public Property FinancialRatiosEndDate As Date
		Get
			Return mdtmFinancialRatiosEndDate
		End Get
		Set (Value As Date)
			mdtmFinancialRatiosEndDate = Value
		End Set
	End Property
	Public Property FinancialRatiosShowFiveYear As Boolean
		Get
			Return mblnFinancialRatiosShowFiveYear
		End Get
		Set (Value As Boolean)
			mblnFinancialRatiosShowFiveYear = Value
		End Set
	End Property
	Public Property ProductionUnitCostingReportType As String
		Get
			Return mstrProductionUnitCostingReportType
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrProductionUnitCostingReportType = String.Empty
			Else
				mstrProductionUnitCostingReportType = Value.Trim
			End If
		End Set
	End Property
	Public Property ProductionUnitCostingMethod As String
		Get
			Return mstrProductionUnitCostingMethod
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrProductionUnitCostingMethod = String.Empty
			Else
				mstrProductionUnitCostingMethod = Value.Trim
			End If
		End Set
	End Property
	''' <summary>
	''' The setter does no clamping. An out-of-range value such as -5 is kept as it is and reported
	''' as error 4752 only when validation runs.
	''' </summary>
	Public Property ProductionUnitCostingQuantity As Integer
		Get
			Return mintProductionUnitCostingQuantity
		End Get
		Set (Value As Integer)
			mintProductionUnitCostingQuantity = Value
		End Set
	End Property
	''' <summary>
	''' Because of the trim, a label of two spaces, ten letters and two spaces (14 characters) is
	''' stored as 10 characters and passes the length check.
	''' </summary>
	Public Property ProductionUnitCostingQuantityLabel As String
		Get
			Return mstrProductionUnitCostingQuantityLabel
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrProductionUnitCostingQuantityLabel = String.Empty
			Else
				mstrProductionUnitCostingQuantityLabel = Value.Trim
			End If
		End Set
	End Property
	Public Property ProductionUnitCostingShowFiveYear As Boolean
		Get
			Return mblnProductionUnitCostingShowFiveYear
		End Get
		Set (Value As Boolean)
			mblnProductionUnitCostingShowFiveYear = Value
		End Set
	End Property
	''' <summary>
	''' Trimming lets an ID padded with spaces still meet the exact 36-character length rule.
	''' </summary>
	Public Property ProductionUnitCostingFiscalYearID As String
		Get
			Return mstrProductionUnitCostingFiscalYearID
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrProductionUnitCostingFiscalYearID = String.Empty
			Else
				mstrProductionUnitCostingFiscalYearID = Value.Trim
			End If
		End Set
	End Property
	Public Property AverageSalePriceStartDate As Date
		Get
			Return mdtmAverageSalePriceStartDate
		End Get
		Set (Value As Date)
			mdtmAverageSalePriceStartDate = Value
		End Set
	End Property
	Public Property AverageSalePriceEndDate As Date
		Get
			Return mdtmAverageSalePriceEndDate
		End Get
		Set (Value As Date)
			mdtmAverageSalePriceEndDate = Value
		End Set
	End Property
	Public Property AverageSalePriceShowZero As Boolean
		Get
			Return mblnAverageSalePriceShowZero
		End Get
		Set (Value As Boolean)
			mblnAverageSalePriceShowZero = Value
		End Set
	End Property
	Public Property AverageSalePriceShowFiveYear As Boolean
		Get
			Return mblnAverageSalePriceShowFiveYear
		End Get
		Set (Value As Boolean)
			mblnAverageSalePriceShowFiveYear = Value
		End Set
	End Property
	Public Property EfficiencyMeasuresShowFiveYear As Boolean
		Get
			Return mblnEfficiencyMeasuresShowFiveYear
		End Get
		Set (Value As Boolean)
			mblnEfficiencyMeasuresShowFiveYear = Value
		End Set
	End Property
	Public Property EfficiencyMeasuresAccountingMethod As String
		Get
			Return mstrEfficiencyMeasuresAccountingMethod
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrEfficiencyMeasuresAccountingMethod = String.Empty
			Else
				mstrEfficiencyMeasuresAccountingMethod = Value.Trim
			End If
		End Set
	End Property
	Public Property EfficiencyMeasuresShowChart As Boolean
		Get
			Return mblnEfficiencyMeasuresShowChart
		End Get
		Set (Value As Boolean)
			mblnEfficiencyMeasuresShowChart = Value
		End Set
	End Property
	''' <summary>
	''' The empty default means no commodity. Validation treats empty as allowed and skips the
	''' lookup in that case.
	''' </summary>
	Public Property CostOfProductionCommodityID As String
		Get
			Return mstrCostOfProductionCommodityID
		End Get
		Set (Value As String)
			If Value Is Nothing Then
				mstrCostOfProductionCommodityID = String.Empty
			Else
				mstrCostOfProductionCommodityID = Value.Trim
			End If
		End Set
	End Property
	''' <summary>
	''' Stored without any range check. Validation enforces the 1 to 99999999 range.
	''' </summary>
	Public Property CostOfProductionQuantity As Integer
		Get
			Return mintCostOfProductionQuantity
		End Get
		Set (Value As Integer)
			mintCostOfProductionQuantity = Value
		End Set
	End Property
	''' <summary>
	''' Stored without any range check. Validation enforces the range 1900 to 2999.
	''' </summary>
	Public Property CostOfProductionCropYear As Integer
		Get
			Return mintCostOfProductionCropYear
		End Get
		Set (Value As Integer)
			mintCostOfProductionCropYear = Value
		End Set
	End Property
	''' <summary>
	''' Checks the fields in declaration order and stops at the first failure, so each call records
	''' a single error through glbError.SetError along with that field's number.
	''' </summary>
	Public Function IsValidForInsertUpdateGen() As Boolean
	
		' An empty ID passes. Any other value must be exactly 36 characters long.
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			' The arguments are the message number, the field number from menmFields and the field
			' name. Every other check below follows this same argument pattern.
			Call glbError.SetError(4754, 87, "RowID")
			Return False
		End If
	
		' Because an empty ID passes, a new record that has not yet been given an ID can pass
		' insert validation.
		If (Len(mstrBenchmarkingSettingID) <> 0) And (Len(mstrBenchmarkingSettingID) <> 36) Then
			Call glbError.SetError(4754, 88, "BenchmarkingSettingID")
			Return False
		End If
	
		' Each code must exist in its static list. The same AccountingMethod list also governs the
		' unit costing and efficiency measures methods.
		If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.AccountingMethod, mstrFinancialRatiosAccountingMethod) Then
			' Error 3029 is shared by all the static-list checks. The field number and name are
			' what tell them apart.
			Call glbError.SetError(3029, 89, "FinancialRatiosAccountingMethod")
			Return False
		End If
	
		If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.BalanceSource, mstrFinancialRatiosBalanceSource) Then
			Call glbError.SetError(3029, 90, "FinancialRatiosBalanceSource")
			Return False
		End If
	
		' An unset Date holds 1 January 0001 and fails this 1900 floor.
		If mdtmFinancialRatiosEndDate < New Date(1900, 1, 1) Then
			Call glbError.SetError(3362, 91, "FinancialRatiosEndDate")
			Return False
		End If
	
		' Report type codes are checked against the ReportOption list, not the AccountingMethod
		' list.
		If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.ReportOption, mstrProductionUnitCostingReportType) Then
			Call glbError.SetError(3029, 93, "ProductionUnitCostingReportType")
			Return False
		End If
	
		If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.AccountingMethod, mstrProductionUnitCostingMethod) Then
			Call glbError.SetError(3029, 94, "ProductionUnitCostingMethod")
			Return False
		End If
	
		' Zero is accepted here, unlike CostOfProductionQuantity, whose minimum is 1.
		If (mintProductionUnitCostingQuantity < mcintProductionUnitCostingQuantityMinValue) Or (mintProductionUnitCostingQuantity > mcintProductionUnitCostingQuantityMaxValue) Then
			' The range bounds go in as extra text arguments. For example, 100000000 records 4752
			' with "0" and "99999999".
			Call glbError.SetError(4752, 95, "ProductionUnitCostingQuantity", mcintProductionUnitCostingQuantityMinValue.ToString, mcintProductionUnitCostingQuantityMaxValue.ToString)
			Return False
		End If
	
		' Length is measured on the stored value, which the setter trims. Up to 10 characters are
		' allowed, and an empty label passes.
		If Len(mstrProductionUnitCostingQuantityLabel) > mcintProductionUnitCostingQuantityLabelMaxLength Then
			' Error 3014 is for a label that is too long. For example, an 11-character label stops
			' validation here.
			Call glbError.SetError(3014, 96, "ProductionUnitCostingQuantityLabel")
			Return False
		ElseIf Len(mstrProductionUnitCostingQuantityLabel) < mcintProductionUnitCostingQuantityLabelMinLength Then
			Call glbError.SetError(4751, 96, "ProductionUnitCostingQuantityLabel")
			Return False
		End If
	
		' This ID is required. A wrong length gives 4754, an empty value gives 3033, and an ID
		' with no matching fiscal year gives 3018, tested in that order.
		If (Len(mstrProductionUnitCostingFiscalYearID) <> 0) And (Len(mstrProductionUnitCostingFiscalYearID) <> 36) Then
			Call glbError.SetError(4754, 98, "ProductionUnitCostingFiscalYearID")
			Return False
		ElseIf mstrProductionUnitCostingFiscalYearID = String.Empty Then
			Call glbError.SetError(3033, 98, "ProductionUnitCostingFiscalYearID")
			Return False
		ElseIf GetProductionUnitCostingFiscalYear Is Nothing Then
			Call glbError.SetError(3018, 98, "ProductionUnitCostingFiscalYearID")
			Return False
		End If
	
		' The start and end dates are each checked only against the 1900 floor.
		If mdtmAverageSalePriceStartDate < New Date(1900, 1, 1) Then
			Call glbError.SetError(3362, 99, "AverageSalePriceStartDate")
			Return False
		End If
	
		If mdtmAverageSalePriceEndDate < New Date(1900, 1, 1) Then
			Call glbError.SetError(3362, 100, "AverageSalePriceEndDate")
			Return False
		End If
	
		If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.AccountingMethod, mstrEfficiencyMeasuresAccountingMethod) Then
			' This is the third check against the AccountingMethod list, and the last static-list
			' check in the sequence.
			Call glbError.SetError(3029, 104, "EfficiencyMeasuresAccountingMethod")
			Return False
		End If
	
		' The commodity is optional, so an empty value passes. Any other value must be 36
		' characters and match a stored commodity.
		If (Len(mstrCostOfProductionCommodityID) <> 0) And (Len(mstrCostOfProductionCommodityID) <> 36) Then
			Call glbError.SetError(4754, 106, "CostOfProductionCommodityID")
			Return False
		ElseIf mstrCostOfProductionCommodityID <> String.Empty Then
			' Goes through GetCostOfProductionCommodity. That function returns Nothing either for
			' an empty ID or when prvGXCommodities finds no match, and only the second case can
			' reach this point.
			If GetCostOfProductionCommodity Is Nothing Then
				Call glbError.SetError(3018, 106, "CostOfProductionCommodityID")
				Return False
			End If
		End If
	
		' Crop year is tested only after quantity passes. A record built with the empty
		' constructor holds 0 in both and is rejected on quantity first.
		If (mintCostOfProductionQuantity < mcintCostOfProductionQuantityMinValue) Or (mintCostOfProductionQuantity > mcintCostOfProductionQuantityMaxValue) Then
			' For example, a quantity of 0 records 4752 with "1" and "99999999" as the bounds, and
			' the crop year is then not checked.
			Call glbError.SetError(4752, 107, "CostOfProductionQuantity", mcintCostOfProductionQuantityMinValue.ToString, mcintCostOfProductionQuantityMaxValue.ToString)
			Return False
		ElseIf (mintCostOfProductionCropYear < mcintCostOfProductionCropYearMinValue) Or (mintCostOfProductionCropYear > mcintCostOfProductionCropYearMaxValue) Then
			Call glbError.SetError(4752, 108, "CostOfProductionCropYear", mcintCostOfProductionCropYearMinValue.ToString, mcintCostOfProductionCropYearMaxValue.ToString)
			Return False
		End If
	
		' Reached only when every check above has passed. This path makes no call to glbError.
		Return True
	
	End Function
	''' <summary>
	''' Delete validation only checks that BenchmarkingSettingID is present in storage.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean
	
		' The ID is passed exactly as stored, so a record with an empty ID depends on what Exists
		' returns for an empty key.
		If prvGXBenchmarkingSettings.Exists(mstrBenchmarkingSettingID) = False Then
			' Unlike the insert/update checks, this records only the message number, with no field
			' number or field name.
			Call glbError.SetError(3017)
			Return False
		End If
	
		Return True
		
	End Function
	''' <summary>
	''' Returns Nothing for an empty ID without querying prvGXFiscalYears.
	''' </summary>
	Public Function GetProductionUnitCostingFiscalYear() As clsGXFiscalYears
	
		If mstrProductionUnitCostingFiscalYearID = String.Empty Then Return Nothing
	
		' IsValidForInsertUpdateGen treats a Nothing result from this call as a missing fiscal
		' year and records error 3018.
		Return prvGXFiscalYears.GetByKey(mstrProductionUnitCostingFiscalYearID)
		
	End Function
	''' <summary>
	''' Follows the same pattern as the fiscal year lookup. An empty ID returns Nothing without
	''' querying prvGXCommodities, so callers cannot tell "no commodity chosen" from "commodity not
	''' found" by the result alone.
	''' </summary>
	Public Function GetCostOfProductionCommodity() As clsGXCommodities
	
		If mstrCostOfProductionCommodityID = String.Empty Then Return Nothing
	
		Return prvGXCommodities.GetByKey(mstrCostOfProductionCommodityID)
		
	End Function
	''' <summary>
	''' The key is BenchmarkingSettingID, not RowID, so two records with the same setting ID produce
	''' the same list key.
	''' </summary>
	Public Function GetListKey() As String
	
		Return mstrBenchmarkingSettingID
		
	End Function
	''' <summary>
	''' All fields are strings, dates or value types, so the shallow copy shares nothing that can
	''' change.
	''' </summary>
	Public Function Clone() As clsGXBenchmarkingSettings
	
		' MemberwiseClone returns an Object of the instance's own runtime type, so the DirectCast
		' succeeds for this class and for any class derived from it.
		Return DirectCast(MemberwiseClone, clsGXBenchmarkingSettings)
		
	End Function
	''' <summary>
	''' Assigns every field as given, so strings are not trimmed and Nothing is not turned into an
	''' empty string. RowID and BenchmarkingSettingID stay empty.
	''' </summary>
	Public Sub New(strFinancialRatiosAccountingMethod As String,
						strFinancialRatiosBalanceSource As String,
						dtmFinancialRatiosEndDate As Date,
						blnFinancialRatiosShowFiveYear As Boolean,
						strProductionUnitCostingReportType As String,
						strProductionUnitCostingMethod As String,
						intProductionUnitCostingQuantity As Integer,
						strProductionUnitCostingQuantityLabel As String,
						blnProductionUnitCostingShowFiveYear As Boolean,
						strProductionUnitCostingFiscalYearID As String,
						dtmAverageSalePriceStartDate As Date,
						dtmAverageSalePriceEndDate As Date,
						blnAverageSalePriceShowZero As Boolean,
						blnAverageSalePriceShowFiveYear As Boolean,
						blnEfficiencyMeasuresShowFiveYear As Boolean,
						strEfficiencyMeasuresAccountingMethod As String,
						blnEfficiencyMeasuresShowChart As Boolean,
						strCostOfProductionCommodityID As String,
						intCostOfProductionQuantity As Integer,
						intCostOfProductionCropYear As Integer)
	
		' Values are stored exactly as given. A caller that needs trimmed values, or empty strings
		' in place of Nothing, should assign through the properties instead.
		mstrFinancialRatiosAccountingMethod = strFinancialRatiosAccountingMethod
		mstrFinancialRatiosBalanceSource = strFinancialRatiosBalanceSource
		mdtmFinancialRatiosEndDate = dtmFinancialRatiosEndDate
		mblnFinancialRatiosShowFiveYear = blnFinancialRatiosShowFiveYear
		mstrProductionUnitCostingReportType = strProductionUnitCostingReportType
		mstrProductionUnitCostingMethod = strProductionUnitCostingMethod
		mintProductionUnitCostingQuantity = intProductionUnitCostingQuantity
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
		' A quantity or crop year outside its range is accepted here and only rejected when
		' IsValidForInsert or IsValidForUpdate is called.
		mintCostOfProductionQuantity = intCostOfProductionQuantity
		mintCostOfProductionCropYear = intCostOfProductionCropYear
	
	End Sub
	''' <summary>
	''' Every field keeps its declared default. Validation therefore cannot succeed until at least
	''' the three dates, the fiscal year ID and the cost-of-production quantity and crop year have
	''' been set.
	''' </summary>
	Public Sub New()
	End Sub
	#Region "Functions that use more specific functions"
		''' <summary>
		''' Insert and update apply the same rules.
		''' </summary>
		Public Function IsValidForInsert() As Boolean
		
			' Returns exactly the result of IsValidForInsertUpdateGen. Any error that function
			' recorded through glbError stays there for the caller to read.
			If IsValidForInsertUpdateGen = False Then Return False
		
			Return True
			
		End Function
		''' <summary>
		''' The body is identical to IsValidForInsert, so giving updates their own rules would mean
		''' replacing this call rather than editing the shared function.
		''' </summary>
		Public Function IsValidForUpdate() As Boolean
		
			If IsValidForInsertUpdateGen = False Then Return False
		
			Return True
			
		End Function
		Public Function IsValidForDelete() As Boolean
		
			' Delete checks only that the setting ID exists, so none of the field rules from the
			' insert/update check apply to a delete.
			If IsValidForDeleteGen = False Then Return False
		
			Return True
			
		End Function
	#End Region
End Class
End Namespace
