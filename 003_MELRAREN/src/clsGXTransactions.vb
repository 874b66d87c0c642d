Friend Class clsGXTransactions

	' *****************************************************************************************************
	' RowID
	' Do not change mstrRowID directly within this class. Instead use the property which handles nulls.
	Protected mstrRowID As String
	''' <summary>
	''' A Nothing value is stored as an empty string and other values are trimmed, so RowID is never
	''' Nothing when set through this property.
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

	' *****************************************************************************************************
	' Field: TransactionID
	Protected mstrTransactionID As String
	Public Property [TransactionID]() As String
		Get
			Return mstrTransactionID
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrTransactionID = String.Empty
			Else
				mstrTransactionID = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: DateCreated
	Protected mdtmDateCreated As Date
	Public Property [DateCreated]() As Date
		Get
			Return mdtmDateCreated
		End Get
		Set(ByVal value As Date)
			mdtmDateCreated = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: AuditNumber
	Protected mintAuditNumber As Integer
	Public Property [AuditNumber]() As Integer
		Get
			Return mintAuditNumber
		End Get
		Set(ByVal value As Integer)
			mintAuditNumber = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: TransactionDate
	Protected mdtmTransactionDate As Date
	Public Property [TransactionDate]() As Date
		Get
			Return mdtmTransactionDate
		End Get
		Set(ByVal value As Date)
			mdtmTransactionDate = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: TransactionType
	Protected mstrTransactionType As String
	Public Property [TransactionType]() As String
		Get
			Return mstrTransactionType
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrTransactionType = String.Empty
			Else
				mstrTransactionType = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: IsOpeningBalance
	Protected mblnIsOpeningBalance As Boolean
	Public Property [IsOpeningBalance]() As Boolean
		Get
			Return mblnIsOpeningBalance
		End Get
		Set(ByVal value As Boolean)
			mblnIsOpeningBalance = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: IsFullyEditable
	Protected mblnIsFullyEditable As Boolean
	Public Property [IsFullyEditable]() As Boolean
		Get
			Return mblnIsFullyEditable
		End Get
		Set(ByVal value As Boolean)
			mblnIsFullyEditable = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: WasAddedByAccountant
	Protected mblnWasAddedByAccountant As Boolean
	Public Property [WasAddedByAccountant]() As Boolean
		Get
			Return mblnWasAddedByAccountant
		End Get
		Set(ByVal value As Boolean)
			mblnWasAddedByAccountant = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: Reference
	Protected mstrReference As String
	Public Property [Reference]() As String
		Get
			Return mstrReference
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrReference = String.Empty
			Else
				mstrReference = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: Description
	Protected mstrDescription As String
	Public Property [Description]() As String
		Get
			Return mstrDescription
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrDescription = String.Empty
			Else
				mstrDescription = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: Amount
	Protected mdecAmount As Decimal
	Public Property [Amount]() As Decimal
		Get
			Return mdecAmount
		End Get
		Set(ByVal value As Decimal)
			' Math.Round uses banker's rounding by default, so 1.00005 becomes 1.0000 and 1.00015
			' becomes 1.0002. Four places are kept, so a value such as 12.345 reaches the
			' two-decimal check in validation unchanged.
			mdecAmount = Math.Round(value, 4)
		End Set
	End Property

	' *****************************************************************************************************
	' Field: TransactionIDBeingReversed
	Protected mstrTransactionIDBeingReversed As String
	Public Property [TransactionIDBeingReversed]() As String
		Get
			Return mstrTransactionIDBeingReversed
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrTransactionIDBeingReversed = String.Empty
			Else
				mstrTransactionIDBeingReversed = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: IsCash
	Protected mblnIsCash As Boolean
	Public Property [IsCash]() As Boolean
		Get
			Return mblnIsCash
		End Get
		Set(ByVal value As Boolean)
			mblnIsCash = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: IsCheque
	Protected mblnIsCheque As Boolean
	Public Property [IsCheque]() As Boolean
		Get
			Return mblnIsCheque
		End Get
		Set(ByVal value As Boolean)
			mblnIsCheque = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: IsCreditCard
	Protected mblnIsCreditCard As Boolean
	Public Property [IsCreditCard]() As Boolean
		Get
			Return mblnIsCreditCard
		End Get
		Set(ByVal value As Boolean)
			mblnIsCreditCard = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: IsCharge
	Protected mblnIsCharge As Boolean
	Public Property [IsCharge]() As Boolean
		Get
			Return mblnIsCharge
		End Get
		Set(ByVal value As Boolean)
			mblnIsCharge = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: NameAndAddress
	Protected mstrNameAndAddress As String
	Public Property [NameAndAddress]() As String
		Get
			Return mstrNameAndAddress
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrNameAndAddress = String.Empty
			Else
				mstrNameAndAddress = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: PSAContactID
	Protected mstrPSAContactID As String
	Public Property [PSAContactID]() As String
		Get
			Return mstrPSAContactID
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrPSAContactID = String.Empty
			Else
				mstrPSAContactID = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: GSTRate
	Protected mdecGSTRate As Decimal
	Public Property [GSTRate]() As Decimal
		Get
			Return mdecGSTRate
		End Get
		Set(ByVal value As Decimal)
			' Rates must lie between 0 and 1 by the range checks, so they are held as fractions
			' kept to five places; 5% is 0.05000.
			mdecGSTRate = Math.Round(value, 5)
		End Set
	End Property

	' *****************************************************************************************************
	' Field: PSTRate
	Protected mdecPSTRate As Decimal
	Public Property [PSTRate]() As Decimal
		Get
			Return mdecPSTRate
		End Get
		Set(ByVal value As Decimal)
			mdecPSTRate = Math.Round(value, 5)
		End Set
	End Property

	' *****************************************************************************************************
	' Field: PSTBasis
	Protected mstrPSTBasis As String
	Public Property [PSTBasis]() As String
		Get
			Return mstrPSTBasis
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrPSTBasis = String.Empty
			Else
				mstrPSTBasis = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: PSTDetail
	Protected mstrPSTDetail As String
	Public Property [PSTDetail]() As String
		Get
			Return mstrPSTDetail
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrPSTDetail = String.Empty
			Else
				mstrPSTDetail = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: SoftwareVersionEnteredWith
	Protected mintSoftwareVersionEnteredWith As Integer
	Public Property [SoftwareVersionEnteredWith]() As Integer
		Get
			Return mintSoftwareVersionEnteredWith
		End Get
		Set(ByVal value As Integer)
			mintSoftwareVersionEnteredWith = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: InternalNotes
	Protected mstrInternalNotes As String
	Public Property [InternalNotes]() As String
		Get
			Return mstrInternalNotes
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrInternalNotes = String.Empty
			Else
				mstrInternalNotes = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: ExternalNotes
	Protected mstrExternalNotes As String
	Public Property [ExternalNotes]() As String
		Get
			Return mstrExternalNotes
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrExternalNotes = String.Empty
			Else
				mstrExternalNotes = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: ScreenEnteredWith
	Protected mstrScreenEnteredWith As String
	Public Property [ScreenEnteredWith]() As String
		Get
			Return mstrScreenEnteredWith
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrScreenEnteredWith = String.Empty
			Else
				mstrScreenEnteredWith = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: RemittanceType
	Protected mstrRemittanceType As String
	Public Property [RemittanceType]() As String
		Get
			Return mstrRemittanceType
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrRemittanceType = String.Empty
			Else
				mstrRemittanceType = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: PrintChecked
	Protected mblnPrintChecked As Boolean
	Public Property [PrintChecked]() As Boolean
		Get
			Return mblnPrintChecked
		End Get
		Set(ByVal value As Boolean)
			mblnPrintChecked = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: HasBeenPrinted
	Protected mblnHasBeenPrinted As Boolean
	Public Property [HasBeenPrinted]() As Boolean
		Get
			Return mblnHasBeenPrinted
		End Get
		Set(ByVal value As Boolean)
			mblnHasBeenPrinted = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: Memo
	Protected mstrMemo As String
	Public Property [Memo]() As String
		Get
			Return mstrMemo
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrMemo = String.Empty
			Else
				mstrMemo = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Field: WasAddedFromApp
	Protected mblnWasAddedFromApp As Boolean
	Public Property [WasAddedFromApp]() As Boolean
		Get
			Return mblnWasAddedFromApp
		End Get
		Set(ByVal value As Boolean)
			mblnWasAddedFromApp = value
		End Set
	End Property

	' *****************************************************************************************************
	' Field: Fitid
	Protected mstrFitid As String
	Public Property [Fitid]() As String
		Get
			Return mstrFitid
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrFitid = String.Empty
			Else
				mstrFitid = value.Trim
			End If
		End Set
	End Property

	' *****************************************************************************************************
	' Common Field Constants
	Friend Const mcintReferenceMinLength As Integer = 0
	Friend Const mcintReferenceMaxLength As Integer = 20
	Friend Const mcintDescriptionMinLength As Integer = 1
	Friend Const mcintDescriptionMaxLength As Integer = 50
	Friend Const mcintNameAndAddressMinLength As Integer = 0
	Friend Const mcintNameAndAddressMaxLength As Integer = 240
	Friend Const mcintSoftwareVersionEnteredWithMinValue As Integer = 0
	Friend Const mcintSoftwareVersionEnteredWithMaxValue As Integer = 99999999
	Friend Const mcintMemoMinLength As Integer = 0
	Friend Const mcintMemoMaxLength As Integer = 50
	Friend Const mcintFitidMinLength As Integer = 0
	Friend Const mcintFitidMaxLength As Integer = 255

	' *****************************************************************************************************
	' Common Field Enumeration
	Friend Enum menmFields
		RowID = 759
		TransactionID = 760
		DateCreated = 761
		AuditNumber = 762
		TransactionDate = 763
		TransactionType = 764
		IsOpeningBalance = 765
		IsFullyEditable = 766
		WasAddedByAccountant = 767
		Reference = 768
		Description = 769
		Amount = 770
		TransactionIDBeingReversed = 771
		IsCash = 772
		IsCheque = 773
		IsCreditCard = 774
		IsCharge = 775
		NameAndAddress = 776
		PSAContactID = 777
		GSTRate = 778
		PSTRate = 779
		PSTBasis = 780
		PSTDetail = 781
		SoftwareVersionEnteredWith = 782
		InternalNotes = 783
		ExternalNotes = 784
		ScreenEnteredWith = 785
		RemittanceType = 786
		PrintChecked = 787
		HasBeenPrinted = 788
		Memo = 789
		WasAddedFromApp = 790
		Fitid = 791
	End Enum
	''' <summary>
	''' Amounts from -99,999,999.99 to 99,999,999.99 inclusive pass the range check.
	''' </summary>
	Friend Const mcdecAmountMinValue As Decimal = -99999999.99@
	Friend Const mcdecAmountMaxValue As Decimal = 99999999.99@
	Friend Const mcdecGSTRateMinValue As Decimal = 0
	Friend Const mcdecGSTRateMaxValue As Decimal = 1
	Friend Const mcdecPSTRateMinValue As Decimal = 0
	Friend Const mcdecPSTRateMaxValue As Decimal = 1

	' *****************************************************************************************************
	' Generic validation function
	Public Function IsValidForInsertUpdateGen() As Boolean
		Dim objExisting As clsGXTransactions

		' Used by both the insert and update validate
		objExisting = Nothing

		' RowID
		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
			' RowID has to be a GUID
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
			Return False
		End If

		' TransactionID
		If Len(mstrTransactionID) <> 0 And Len(mstrTransactionID) <> 36 Then
			' TransactionID has to be a GUID
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TransactionID, "TransactionID", "", "")
			Return False
		End If

		' TransactionDate
		If mdtmTransactionDate < #1/1/1900# Then
			' TransactionDate must be >= 1/1/1900
			glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.TransactionDate, "TransactionDate", "", "")
			Return False
		End If

		' TransactionType
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionType, mstrTransactionType) = False Then
			glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.TransactionType, "TransactionType", "", "")
			Return False
		End If

		' Reference
		If Len(mstrReference) > mcintReferenceMaxLength Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Reference, "Reference", "", "")
			Return False
		End If
		If Len(mstrReference) < 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Reference, "Reference", "", "")
			Return False
		End If

		' Description
		If Len(mstrDescription) > 50 Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Description, "Description", "", "")
			Return False
		End If
		' The setter trims, so a description of only spaces set through the property has length 0
		' and fails here.
		If Len(mstrDescription) < 1 Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Description, "Description", "", "")
			Return False
		End If

		' Amount
		If mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString(), mcdecAmountMaxValue.ToString())
			Return False
		End If
		' This runs after the range check, so an out-of-range amount reports DataRange, not a
		' decimals error.
		If Not utlCmn.CheckDecimals(mdecAmount, 2) Then
			' Too many decimal places
			glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString(), mcdecAmountMaxValue.ToString())
			Return False
		End If

		' TransactionIDBeingReversed
		If Len(mstrTransactionIDBeingReversed) <> 0 And Len(mstrTransactionIDBeingReversed) <> 36 Then
			' TransactionIDBeingReversed has to be a GUID
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TransactionIDBeingReversed, "TransactionIDBeingReversed", "", "")
			Return False
		End If

		' This reads as (mstrTransactionIDBeingReversed = String.Empty) = False, that is, "not
		' empty". The same pattern is used throughout this class.
		If mstrTransactionIDBeingReversed = String.Empty = False Then
			' The parent must already exist in the data, so a reversal can only be saved after the
			' transaction it reverses has been saved.
			If GetTransactionBeingReversed() Is Nothing Then
				' TransactionIDBeingReversed does not exist as a record
				glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.TransactionIDBeingReversed, "TransactionIDBeingReversed", "", "")
				Return False
			End If
		End If

		' NameAndAddress
		If Len(mstrNameAndAddress) > mcintNameAndAddressMaxLength Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.NameAndAddress, "NameAndAddress", "", "")
			Return False
		End If
		If Len(mstrNameAndAddress) < 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.NameAndAddress, "NameAndAddress", "", "")
			Return False
		End If

		' PSAContactID
		If Len(mstrPSAContactID) <> 0 And Len(mstrPSAContactID) <> 36 Then
			' PSAContactID has to be a GUID
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.PSAContactID, "PSAContactID", "", "")
			Return False
		End If

		If mstrPSAContactID = String.Empty = False Then
			If GetPSAContact() Is Nothing Then
				' PSAContactID does not exist as a record
				glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.PSAContactID, "PSAContactID", "", "")
				Return False
			End If
		End If

		' GSTRate
		If mdecGSTRate < mcdecGSTRateMinValue Or mdecGSTRate > mcdecGSTRateMaxValue Then
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.GSTRate, "GSTRate", mcdecGSTRateMinValue.ToString(), mcdecGSTRateMaxValue.ToString())
			Return False
		End If

		' PSTRate
		If mdecPSTRate < mcdecPSTRateMinValue Or mdecPSTRate > mcdecPSTRateMaxValue Then
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.PSTRate, "PSTRate", mcdecPSTRateMinValue.ToString(), mcdecPSTRateMaxValue.ToString())
			Return False
		End If

		' PSTBasis
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PSTBasis, mstrPSTBasis) = False Then
			glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.PSTBasis, "PSTBasis", "", "")
			Return False
		End If

		' PSTDetail
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PSTDetail, mstrPSTDetail) = False Then
			glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.PSTDetail, "PSTDetail", "", "")
			Return False
		End If

		' SoftwareVersionEnteredWith
		If mintSoftwareVersionEnteredWith < 0 Or mintSoftwareVersionEnteredWith > mcintSoftwareVersionEnteredWithMaxValue Then
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.SoftwareVersionEnteredWith, "SoftwareVersionEnteredWith", mcintSoftwareVersionEnteredWithMinValue.ToString(), mcintSoftwareVersionEnteredWithMaxValue.ToString())
			Return False
		End If

		' ScreenEnteredWith
		If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionScreen, mstrScreenEnteredWith) = False Then
			glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.ScreenEnteredWith, "ScreenEnteredWith", "", "")
			Return False
		End If

		' RemittanceType
		If mstrRemittanceType = String.Empty = False Then
			If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.RemittanceType, mstrRemittanceType) = False Then
				glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.RemittanceType, "RemittanceType", "", "")
				Return False
			End If
		End If

		' Memo
		If Len(mstrMemo) > 50 Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Memo, "Memo", "", "")
			Return False
		End If
		If Len(mstrMemo) < 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Memo, "Memo", "", "")
			Return False
		End If

		' Fitid
		If Len(mstrFitid) > mcintFitidMaxLength Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Fitid, "Fitid", "", "")
			Return False
		End If
		If Len(mstrFitid) < 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Fitid, "Fitid", "", "")
			Return False
		End If

		' Check uniqueness of business key
		objExisting = prvGXTransactions.GetByAuditNumber(mintAuditNumber)
		If objExisting Is Nothing = False Then
			If objExisting.RowID <> mstrRowID Then
				' AuditNumber already exists
				glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.AuditNumber, "AuditNumber", "", "")
				Return False
			End If
		End If

		' All validation passed
		Return True
	End Function

	' *****************************************************************************************************
	' Generic delete validation
	Protected Function IsValidForDeleteGen() As Boolean
		' Check this record exists
		If prvGXTransactions.Exists(mstrTransactionID) = False Then
			' Record does not exist
			glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
			Return False
		End If

		' Cannot delete because referenced by a record in TransactionDetails.
		If prvGXTransactionDetails.CountByTransactionIDBeingPaidOff(mstrTransactionID) > 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
			Return False
		End If

		' Cannot delete because referenced by a record in TransactionDetails.
		If prvGXTransactionDetails.CountByTransactionID(mstrTransactionID) > 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
			Return False
		End If

		' Cannot delete because referenced by a record in Transactions.
		If prvGXTransactions.CountByTransactionIDBeingReversed(mstrTransactionID) > 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Transactions), "", "")
			Return False
		End If

		' Cannot delete because referenced by a record in PayCheques.
		If prvGXPayCheques.CountByTransactionID(mstrTransactionID) > 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayCheques), "", "")
			Return False
		End If

		' Cannot delete because referenced by a record in FMPROImportRecords.
		If prvGXFMPROImportRecords.CountByTransactionID(mstrTransactionID) > 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportRecords), "", "")
			Return False
		End If

		' Cannot delete because referenced by a record in TaxRemittances.
		If prvGXTaxRemittances.CountByTransactionID(mstrTransactionID) > 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TaxRemittances), "", "")
			Return False
		End If

		' Cannot delete because referenced by a record in PayrollRemittances.
		If prvGXPayrollRemittances.CountByTransactionID(mstrTransactionID) > 0 Then
			glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollRemittances), "", "")
			Return False
		End If

		' All validations passed
		Return True
	End Function

	' *****************************************************************************************************
	' Functions which retrieve the parent records of this object
	Public Function GetTransactionBeingReversed() As clsGXTransactions
		' Get the parent record
		If mstrTransactionIDBeingReversed = String.Empty Then
			Return Nothing
		Else
			Return prvGXTransactions.GetByKey(mstrTransactionIDBeingReversed)
		End If
	End Function
	Public Function GetPSAContact() As clsGXContacts
		' Get the parent record
		If mstrPSAContactID = String.Empty Then
			Return Nothing
		Else
			Return prvGXContacts.GetByKey(mstrPSAContactID)
		End If
	End Function

	' *****************************************************************************************************
	' Return the List.Key of this object
	Public Function GetListKey() As String
		' Primary key = TransactionID
		Return mstrTransactionID

	End Function

	' *****************************************************************************************************
	' Generic clone function
	Public Function Clone() As clsGXTransactions
		' MemberwiseClone copies every field. All fields are value types or immutable strings, so
		' changing the clone does not affect the original.
		Return CType(MemberwiseClone(), clsGXTransactions)

	End Function

	' *****************************************************************************************************
	' These methods are all inside a partial class that is modified by the user 
	' so must not use signature based references to the other compile objects.

	Public Sub New(ByVal dtmDateCreated As Date, ByVal intAuditNumber As Integer, ByVal dtmTransactionDate As Date, ByVal strTransactionType As String, ByVal blnIsOpeningBalance As Boolean, ByVal blnIsFullyEditable As Boolean, ByVal blnWasAddedByAccountant As Boolean, _
			ByVal strReference As String, ByVal strDescription As String, ByVal decAmount As Decimal, ByVal strTransactionIDBeingReversed As String, ByVal blnIsCash As Boolean, ByVal blnIsCheque As Boolean, ByVal blnIsCreditCard As Boolean, ByVal blnIsCharge As Boolean, _
			ByVal strNameAndAddress As String, ByVal strPSAContactID As String, ByVal decGSTRate As Decimal, ByVal decPSTRate As Decimal, ByVal strPSTBasis As String, ByVal strPSTDetail As String, ByVal intSoftwareVersionEnteredWith As Integer, ByVal strInternalNotes As String, _
			ByVal strExternalNotes As String, ByVal strScreenEnteredWith As String, ByVal strRemittanceType As String, ByVal blnPrintChecked As Boolean, ByVal blnHasBeenPrinted As Boolean, ByVal strMemo As String, ByVal blnWasAddedFromApp As Boolean, ByVal strFitid As String)
		' Standard constructor

		' Assign the values passed

		' RowID is assigned the CRb class default GUID
		' It is necessary to do this here so the object becomes valid immediately
		mstrRowID = String.Empty

		' TransactionID is assigned the CRb class default GUID
		' It is necessary to do this here so the object becomes valid immediately
		mstrTransactionID = String.Empty
		mdtmDateCreated = dtmDateCreated
		mintAuditNumber = intAuditNumber
		' TransactionDate is assigned the CRb class default date
		' It is necessary to do this here so the object becomes valid immediately
		mdtmTransactionDate = Nothing
		mdtmTransactionDate = dtmTransactionDate
		mstrTransactionType = strTransactionType
		mblnIsOpeningBalance = blnIsOpeningBalance
		mblnIsFullyEditable = blnIsFullyEditable
		mblnWasAddedByAccountant = blnWasAddedByAccountant
		' Reference is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrReference = String.Empty
		mstrReference = strReference
		' Description is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrDescription = String.Empty
		mstrDescription = strDescription
		mdecAmount = decAmount
		' TransactionIDBeingReversed is assigned the CRb class default GUID
		' It is necessary to do this here so the object becomes valid immediately
		mstrTransactionIDBeingReversed = String.Empty
		mstrTransactionIDBeingReversed = strTransactionIDBeingReversed
		mblnIsCash = blnIsCash
		mblnIsCheque = blnIsCheque
		mblnIsCreditCard = blnIsCreditCard
		mblnIsCharge = blnIsCharge
		' NameAndAddress is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrNameAndAddress = String.Empty
		mstrNameAndAddress = strNameAndAddress
		' PSAContactID is assigned the CRb class default GUID
		' It is necessary to do this here so the object becomes valid immediately
		mstrPSAContactID = String.Empty
		mstrPSAContactID = strPSAContactID
		mdecGSTRate = decGSTRate
		mdecPSTRate = decPSTRate
		mstrPSTBasis = strPSTBasis
		mstrPSTDetail = strPSTDetail
		mintSoftwareVersionEnteredWith = intSoftwareVersionEnteredWith
		' InternalNotes is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrInternalNotes = String.Empty
		mstrInternalNotes = strInternalNotes
		' ExternalNotes is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrExternalNotes = String.Empty
		mstrExternalNotes = strExternalNotes
		mstrScreenEnteredWith = strScreenEnteredWith
		mstrRemittanceType = strRemittanceType
		mblnPrintChecked = blnPrintChecked
		mblnHasBeenPrinted = blnHasBeenPrinted
		' Memo is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrMemo = String.Empty
		mstrMemo = strMemo
		mblnWasAddedFromApp = blnWasAddedFromApp
		' Fitid is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrFitid = String.Empty
		mstrFitid = strFitid
	End Sub

	''' <summary>
	''' Leaves AuditNumber, Amount, the rates and the flags at their type defaults of 0 and False,
	''' and TransactionDate at 1/1/0001, which fails validation until it is set.
	''' </summary>
	Public Sub New()
		' Base constructor that assigns the CRb class defaults for the selected fields.
		' Used to create a new instance that can be used for validation.

		' RowID is assigned the CRb class default GUID
		' It is necessary to do this here so the object becomes valid immediately
		mstrRowID = String.Empty
		' TransactionID is assigned the CRb class default GUID
		' It is necessary to do this here so the object becomes valid immediately
		mstrTransactionID = String.Empty
		' TransactionDate is assigned the CRb class default date
		' It is necessary to do this here so the object becomes valid immediately
		mdtmTransactionDate = Nothing
		' Reference is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrReference = String.Empty
		' Description is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrDescription = String.Empty
		' TransactionIDBeingReversed is assigned the CRb class default GUID
		' It is necessary to do this here so the object becomes valid immediately
		mstrTransactionIDBeingReversed = String.Empty
		' NameAndAddress is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrNameAndAddress = String.Empty
		' PSAContactID is assigned the CRb class default GUID
		' It is necessary to do this here so the object becomes valid immediately
		mstrPSAContactID = String.Empty
		' InternalNotes is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrInternalNotes = String.Empty
		' ExternalNotes is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrExternalNotes = String.Empty
		' Memo is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrMemo = String.Empty
		' Fitid is assigned the CRb class default empty string
		' It is necessary to do this here so the object becomes valid immediately
		mstrFitid = String.Empty
	End Sub

	Public Function IsValidForInsert(ByVal lstDetails As List(Of clsGXTransactionDetails), Optional ByVal blnIgnoreDetails As Boolean = False) As Boolean
		' Does validation specific for insert

		' Check that no other user on the application is trying to insert a record. Otherwise trial mode validation can be bypassed.
		If mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated Then
			If mgrGXActivation.IsOverTransactionLimit() Then
				' No more transactions can be entered in trial mode
				glbError.SetError(utlMsgBase.Application.ErDBOver50Transactions, "", "", "")
				Return False
			End If
		End If

		' Perform generic validation
		If IsValidForInsertUpdateGen() = False Then
			' If it is in trial mode and has an empty description change the error
			If glbError.ErrorCode = utlMsgBase.DatagenNew.StringTooSmallForField Then
				If glbError.ErrorField = menmFields.Description Then
					glbError.SetError(utlMsgBase.Transactions.ErDcDesc, menmFields.Description, "", "", "")
				End If
			ElseIf glbError.ErrorCode = utlMsgBase.DatagenNew.NumericValueInvalid Then
				If glbError.ErrorField = menmFields.Amount Then
					glbError.SetError(utlMsgBase.Transactions.ErDcTotalBad, menmFields.Amount, mcdecAmountMinValue.ToString(), mcdecAmountMaxValue.ToString(), "")
				End If
			End If
			Return False
		End If

		' Perform additional validation
		If blnIgnoreDetails = False Then
			' There must be at least 2 detail to encapsulate the amount
			If lstDetails Is Nothing OrElse lstDetails.Count < 2 Then
				glbError.SetError(utlMsgBase.Transactions.ErNoTransGen, "", "", "")
				Return False
			Else
				If lstDetails IsNot Nothing Then
					If Not BalanceCheck(lstDetails) Then
						Return False
					End If
				End If
			End If
		End If

		' This method exists on the partial class so you can insert the additional custom user validation
		If Not UserCheck() Then
			Return False
		End If

		' All validation passed
		Return True
	End Function
	Public Function IsValidForUpdate(ByVal lstDetails As List(Of clsGXTransactionDetails), Optional ByVal blnIgnoreDetails As Boolean = False) As Boolean
		' Does validation specific for update

		' Does everything identical to insert
		If Not IsValidForInsert(lstDetails, blnIgnoreDetails) Then
			Return False
		End If

		' All validation passed
		Return True
	End Function
	Public Function IsValidForDelete() As Boolean
		' Does validation specific for delete

		' Does everything identical to generic delete validation
		If Not IsValidForDeleteGen() Then
			Return False
		End If

		' All validation passed
		Return True
	End Function
	''' <summary>
	''' Checks that this transaction is a valid reversal: it names a target, the target exists, and
	''' the target is not itself a reversal.
	''' </summary>
	Public Function IsValidAsReverse() As Boolean
		' This transaction must be marked as a reversal
		If TransactionIDBeingReversed = String.Empty Then
			' All three failures here use DataOnlyOneLevelOfReversal, so callers cannot tell the
			' cases apart by error code alone.
			glbError.SetError(utlMsgBase.DatagenNew.BusinessRuleValueInvalid, menmFields.TransactionIDBeingReversed, "TransactionIDBeingReversed", "", "")
			Return False
		End If

		' This transaction must reverse an existing one
		Dim otrnReversing As clsGXTransactions

		' The property getter returns the stored value without further cleanup, so an empty string
		' here means no target is set.
		otrnReversing = GetTransactionBeingReversed()
		If otrnReversing Is Nothing Then
			' TransactionIDBeingReversed must reverse an existing transaction
			glbError.SetError(utlMsgBase.DatagenNew.BusinessRuleValueInvalid, menmFields.TransactionIDBeingReversed, "TransactionIDBeingReversed", "", "")
			Return False
		End If

		' A reversal cannot itself be reversed
		If otrnReversing.TransactionIDBeingReversed = String.Empty = False Then
			glbError.SetError(utlMsgBase.DatagenNew.BusinessRuleValueInvalid, menmFields.TransactionIDBeingReversed, "TransactionIDBeingReversed", "", "")
			Return False
		End If

		' All validation passed
		Return True
	End Function
	Private Function UserCheck() As Boolean
		Dim dtmDividerDate As Date

		' The EN screen with type P or R also accepts dates in the historical year; every other
		' screen and type combination is limited to the ordinary fiscal years. The codes are
		' compared case-sensitively.
		If ScreenEnteredWith = "EN" And (TransactionType = "P" Or TransactionType = "R") Then
			' A False from the fiscal year check ends validation here. No glbError.SetError call
			' is made in this method for that case.
			If mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(TransactionDate, True) = False Then Return False
		Else
			If mgrGXFiscalYears.IsValidDateAnyFiscal(TransactionDate, True) = False Then Return False
		End If

		' A zero amount is refused only for types P and R; other types may be saved with an amount
		' of 0.
		If (TransactionType = "P" Or TransactionType = "R") And Amount = 0.0@ Then
			' Cannot enter a transaction with a value of zero
			glbError.SetError(utlMsgBase.Transactions.ErZeroARAP, menmFields.Amount, "", "", "")
			Return False
		End If

		' The transaction date must be before the dividing date
		dtmDividerDate = mgrGXSystemSettings.Settings.DividerDate
		Select Case mgrGXSystemSettings.Settings.ApplicationMode
			Case mgrGXStatic.genmApplicationMode.Accountant
				' The divider date itself belongs to the accountant side. With a divider of 31
				' March, accountant mode may post on 31 March, while a client with the date set
				' may post only from 1 April. TransactionDate.Date drops the time of day before
				' the compare.
				If TransactionDate.Date > dtmDividerDate Then
					glbError.SetError(utlMsgBase.AccountantSync.ErDividerDateAccountant, menmFields.TransactionDate, dtmDividerDate.ToString("d"), "", "")
					Return False
				End If
			Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
				If TransactionDate.Date <= dtmDividerDate Then
					glbError.SetError(utlMsgBase.AccountantSync.ErDividerDateClient, menmFields.TransactionDate, dtmDividerDate.ToString("d"), "", "")
					Return False
				End If
			' With no dividing date set, no date restriction applies here.
			Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
		End Select

		' A paper cheque must have a payee
		If PrintChecked = True And NameAndAddress = String.Empty Then
			glbError.SetError(utlMsgBase.Transactions.ErNameAddBad, menmFields.NameAndAddress, "", "", "")
			Return False
		End If

		' All checks passed
		Return True
	End Function

	''' <summary>
	''' Returns False with TransactionMustBalance set when the debit and credit totals differ.
	''' </summary>
	Private Function BalanceCheck(ByVal lstDetails As List(Of clsGXTransactionDetails)) As Boolean
		' Check that the debits and credits balance
		Dim decCredits As Decimal
		Dim decDebits As Decimal

		decCredits = 0.0@
		decDebits = 0.0@

		For Each otxn As clsGXTransactionDetails In lstDetails
			' Details whose Column is neither "C" nor "D" (case-sensitive) add to neither total.
			' An empty list sums to 0 = 0 and would pass.
			If otxn.Column = "C" Then
				decCredits = decCredits + otxn.Amount
			End If
			If otxn.Column = "D" Then
				decDebits = decDebits + otxn.Amount
			End If
		Next

		' Debits and credits must match exactly as decimals, with no tolerance. For example, D
		' 100.00 against C 60.00 and C 40.00 passes, while D 100.00 against C 99.99 fails.
		If decDebits <> decCredits Then
			' Cannot enter a transaction that does not balance
			glbError.SetError(utlMsgBase.Transactions.ErGJOutofBalance, menmFields.Amount, "", "", "")
			Return False
		End If
		' All check passed
		Return True
	End Function

	''' <summary>
	''' Looks up the receivable or payable for this TransactionID on every call.
	''' </summary>
	Public Function IsPaid() As Boolean
		' Tests if this transaction has been fully paid when called from a receivable/payable grid
		Select Case TransactionType
			Case "R"
				' Counts as paid only when the remaining balance is exactly zero. Types other than
				' R and P are always reported as paid.
				Return mgrGXChargesAndPayments.GetReceivableByTransactionID(TransactionID).Balance = 0.0@
			Case "P"
				Return mgrGXChargesAndPayments.GetPayableByTransactionID(TransactionID).Balance = 0.0@
			Case Else
				Return True
		End Select
	End Function

	Public Function NotesToolTip() As String
		' Concatenates the internal and external notes into one tooltip
		Dim strToolTip As String

		strToolTip = InternalNotes.Trim
		' External notes are trimmed only for this test, so notes made of spaces are ignored.
		' Non-blank external notes are appended as stored.
		If ExternalNotes.Trim = String.Empty = False Then
			If strToolTip = String.Empty Then
				strToolTip = ExternalNotes
			Else
				' Two CR LF pairs put a blank line between the internal and external notes.
				strToolTip = strToolTip & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ExternalNotes
			End If
		End If
		Return strToolTip
	End Function

	Public Function HasImage() As String
		' Concatenates the internal and external notes into one tooltip
		Dim strToolTip As String

		' Builds the same text as NotesToolTip: internal notes, a blank line, then external notes,
		' or empty when both are empty.
		strToolTip = InternalNotes.Trim
		If ExternalNotes.Trim = String.Empty = False Then
			If strToolTip = String.Empty Then
				strToolTip = ExternalNotes
			Else
				strToolTip = strToolTip & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ExternalNotes
			End If
		End If
		Return strToolTip
	End Function

	Public Function NameAddressFirstLine() As String
		Dim intPos As Integer

		' Used by clsGXTransactions_Rpt_Journal
		If NameAndAddress = String.Empty Then
			Return String.Empty
		Else
			' Only a CR LF pair counts as a line break. A name and address that uses bare line
			' feeds comes back whole as the first line, and NameAddressRemainingLines then returns
			' empty.
			intPos = NameAndAddress.IndexOf(Chr(13) & Chr(10))
			If intPos = -1 Then
				Return NameAndAddress
			Else
				' The first line is trimmed. Text without any CR LF is returned whole, as the
				' setter left it.
				Return NameAndAddress.Substring(0, intPos).Trim
			End If
		End If
	End Function

	Public Function NameAddressRemainingLines() As String
		Dim intPos As Integer

		' Used by clsGXTransactions_Rpt_Journal
		If NameAndAddress = String.Empty Then
			Return String.Empty
		Else
			intPos = NameAndAddress.IndexOf(Chr(13) & Chr(10))
			If intPos = -1 Then
				' A single-line name and address has no remaining lines.
				Return String.Empty
			Else
				' Skipping only intPos + 1 leaves the line feed of the CR LF pair at the start,
				' and Trim removes it. For "Ann Lee" CR LF "12 Farm Rd" CR LF "Town", intPos is 7,
				' Substring(8) starts with the line feed, and the result is "12 Farm Rd" CR LF
				' "Town". Inner line breaks are kept.
				Return NameAndAddress.Substring(intPos + 1).Trim
			End If
		End If
	End Function

End Class
