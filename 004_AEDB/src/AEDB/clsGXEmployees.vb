' Holds one employee record in memory, normalises values as they are assigned, and decides whether
' the record may be inserted, updated or deleted. Property setters trim strings, turn Nothing into
' an empty string and round decimal amounts, while the full constructor stores its arguments
' untouched. The public IsValidFor entry points run a fixed chain: Validate applies business
' rules, the three list checks reject repeated pay types, benefits and deductions, and
' IsValidForInsertUpdateGen enforces lengths, static-list membership, numeric ranges, the vacation
' pay expense account and employee-number uniqueness. Each check stops at the first failure,
' records an error code (usually with a field) through glbError and returns False, so callers read
' glbError after a False result.
Namespace AEDB
''' <summary>
''' The class has no data access of its own; existence, uniqueness and reference checks are
''' delegated to the shared prvGXEmployees, prvGXAccounts, prvGXDeductions, prvGXPayCheques,
''' mgrGXStatic, mgrGXEmployees and mgrGXPayrollSettings helpers.
''' </summary>
Friend Class clsGXEmployees

#Region "Instance variables"
	''' <summary>
	''' Backing fields are Protected, so derived code can read them without going through the
	''' trimming setters. String fields initialised to String.Empty never start as Nothing, but
	''' mstrProvince, mstrTaxTable, mstrPayCycle, mstrStatus, mstrRetainVacationPay,
	''' mstrRL1BoxOSource and mstrTempKey start as Nothing until something assigns them.
	''' </summary>
	Protected mstrRowID As String = String.Empty
	Protected mstrEmployeeID As String = String.Empty
	Protected mstrEmployeeNumber As String = String.Empty
	Protected mstrTag As String = String.Empty
	Protected mstrFirstName As String = String.Empty
	Protected mstrMiddleInitial As String = String.Empty
	Protected mstrLastName As String = String.Empty
	Protected mstrAddress1 As String = String.Empty
	Protected mstrAddress2 As String = String.Empty
	Protected mstrCity As String = String.Empty
	Protected mstrProvince As String
	Protected mstrPostalCode As String = String.Empty
	Protected mstrPhoneNumber As String = String.Empty
	Protected mstrFaxNumber As String = String.Empty
	Protected mstrSIN As String = String.Empty
	''' <summary>
	''' The time-only literal midnight is, in VB, midnight on the first day of year 1. The Nullable
	''' properties and the validation routines compare dates against cndtEmptyDate rather than
	''' against this literal.
	''' </summary>
	Protected mdtmSINExpiryDate As Date = #12:00:00 AM#
	''' <summary>
	''' Booleans default to False and are never validated.
	''' </summary>
	Protected mblnUseDefaultDeductionAmounts As Boolean
	Protected mdtmDateOfBirth As Date = #12:00:00 AM#
	Protected mdtmDateHired As Date = #12:00:00 AM#
	Protected mdtmDateTerminated As Date = #12:00:00 AM#
	Protected mstrTaxTable As String
	Protected mstrPayCycle As String
	Protected mstrStatus As String
	Protected mstrRetainVacationPay As String
	''' <summary>
	''' Decimals default to 0, which lies inside every range checked later, because only
	''' AccruedVacationPay allows negatives and the other minimums are 0.
	''' </summary>
	Protected mdecAccruedVacationPay As Decimal
	Protected mstrVacationPayExpenseAccountID As String = String.Empty
	Protected mblnVacationOnVacationPay As Boolean
	Protected mdecAccruedAdvances As Decimal
	Protected mdecTD1ClaimProvincial As Decimal
	Protected mdecTD1ClaimFederal As Decimal
	Protected mstrRL1Number As String = String.Empty
	Protected mstrRL1BoxOSource As String
	Protected mstrRPPRegistrationNumber As String = String.Empty
	Protected mdecWCBRate As Decimal
	''' <summary>
	''' Only this field has no public validation or trimming, and neither constructor sets it.
	''' </summary>
	Private mstrTempKey As String
#End Region

#Region "Enumerated constants"
	''' <summary>
	''' These values are passed to glbError.SetError as the field identifier, and IsValidForInsert
	''' compares glbError.ErrorField against EmployeeNumber. The numbering starts at 314 and each
	''' later member adds one, so EmployeeID is 315, EmployeeNumber 316, and WCBRate ends at 347.
	''' Inserting or reordering members shifts every later value.
	''' </summary>
	Friend Enum menmFields
		RowID = 314
		EmployeeID
		EmployeeNumber
		Tag
		FirstName
		MiddleInitial
		LastName
		Address1
		Address2
		City
		Province
		PostalCode
		PhoneNumber
		FaxNumber
		SIN
		SINExpiryDate
		UseDefaultDeductionAmounts
		DateOfBirth
		DateHired
		DateTerminated
		TaxTable
		PayCycle
		Status
		RetainVacationPay
		AccruedVacationPay
		VacationPayExpenseAccountID
		VacationOnVacationPay
		AccruedAdvances
		TD1ClaimProvincial
		TD1ClaimFederal
		RL1Number
		RL1BoxOSource
		RPPRegistrationNumber
		WCBRate
	End Enum
#End Region

#Region "Constants"
	''' <summary>
	''' Each Min/Max pair is read by IsValidForInsertUpdateGen. Lengths are compared with Len, so a
	''' value longer than Max raises error 3014 and a shorter one raises 4751. A minimum of 0 lets
	''' an empty string pass, while a minimum of 1 rejects it.
	''' </summary>
	Friend Const mcintEmployeeNumberMinLength As Integer = 1
	Friend Const mcintEmployeeNumberMaxLength As Integer = 10
	Friend Const mcintTagMinLength As Integer = 1
	Friend Const mcintTagMaxLength As Integer = 3
	Friend Const mcintFirstNameMinLength As Integer = 1
	Friend Const mcintFirstNameMaxLength As Integer = 30
	Friend Const mcintMiddleInitialMinLength As Integer = 0
	Friend Const mcintMiddleInitialMaxLength As Integer = 1
	Friend Const mcintLastNameMinLength As Integer = 1
	Friend Const mcintLastNameMaxLength As Integer = 30
	Friend Const mcintAddress1MinLength As Integer = 0
	Friend Const mcintAddress1MaxLength As Integer = 50
	Friend Const mcintAddress2MinLength As Integer = 0
	Friend Const mcintAddress2MaxLength As Integer = 50
	Friend Const mcintCityMinLength As Integer = 0
	Friend Const mcintCityMaxLength As Integer = 50
	Friend Const mcintPostalCodeMinLength As Integer = 0
	Friend Const mcintPostalCodeMaxLength As Integer = 16
	Friend Const mcintPhoneNumberMinLength As Integer = 0
	Friend Const mcintPhoneNumberMaxLength As Integer = 10
	Friend Const mcintFaxNumberMinLength As Integer = 0
	Friend Const mcintFaxNumberMaxLength As Integer = 10
	''' <summary>
	''' Min and max are both 9, so a SIN must be exactly nine characters: eight characters fails the
	''' minimum and ten fails the maximum.
	''' </summary>
	Friend Const mcintSINMinLength As Integer = 9
	Friend Const mcintSINMaxLength As Integer = 9
	Friend Const mcintRL1NumberMinLength As Integer = 0
	Friend Const mcintRL1NumberMaxLength As Integer = 9
	Friend Const mcintRPPRegistrationNumberMinLength As Integer = 0
	Friend Const mcintRPPRegistrationNumberMaxLength As Integer = 10
	''' <summary>
	''' The decimal bounds are inclusive, because the validation rejects a value only when it is
	''' strictly below Min or strictly above Max. AccruedVacationPay is the only amount allowed to
	''' go negative, down to -99999999.99.
	''' </summary>
	Friend Const mcdecAccruedVacationPayMinValue As Decimal = -99999999.99D
	Friend Const mcdecAccruedVacationPayMaxValue As Decimal = 99999999.99D
	Friend Const mcdecAccruedAdvancesMinValue As Decimal = 0D
	Friend Const mcdecAccruedAdvancesMaxValue As Decimal = 99999999.99D
	Friend Const mcdecTD1ClaimProvincialMinValue As Decimal = 0D
	Friend Const mcdecTD1ClaimProvincialMaxValue As Decimal = 99999999.99D
	Friend Const mcdecTD1ClaimFederalMinValue As Decimal = 0D
	Friend Const mcdecTD1ClaimFederalMaxValue As Decimal = 99999999.99D
	''' <summary>
	''' WCBRate must stay below 1; its setter rounds to five decimals, so values between 0.9999 and
	''' 1 can survive rounding and still fail this maximum.
	''' </summary>
	Friend Const mcdecWCBRateMinValue As Decimal = 0D
	Friend Const mcdecWCBRateMaxValue As Decimal = 0.9999D
#End Region

#Region " Properties"
    ''' <summary>
    ''' This setter pattern is repeated by every String property below: Nothing becomes an empty
    ''' string and surrounding whitespace is removed. For example, "  A1 " is stored as "A1", so
    ''' after any assignment the getter never returns Nothing.
    ''' </summary>
    Public Property RowID() As String
        Get
            RowID = mstrRowID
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
    ''' Used as the list key, as the argument for the delete-time existence and pay cheque checks,
    ''' and for the accrued-balance counts in IsValidForDelete. Validation accepts it only when
    ''' empty or exactly 36 characters long.
    ''' </summary>
    Public Property EmployeeID() As String
        Get
            EmployeeID = mstrEmployeeID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrEmployeeID = String.Empty
            Else
                mstrEmployeeID = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Trimming here means " 12" and "12" are the same value by the time IsValidForInsertUpdateGen
    ''' looks for an existing employee with this number.
    ''' </summary>
    Public Property EmployeeNumber() As String
        Get
            EmployeeNumber = mstrEmployeeNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrEmployeeNumber = String.Empty
            Else
                mstrEmployeeNumber = Value.Trim
            End If
        End Set
    End Property

    Public Property Tag() As String
        Get
            Tag = mstrTag
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTag = String.Empty
            Else
                mstrTag = Value.Trim
            End If
        End Set
    End Property

    Public Property FirstName() As String
        Get
            FirstName = mstrFirstName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrFirstName = String.Empty
            Else
                mstrFirstName = Value.Trim
            End If
        End Set
    End Property

    Public Property MiddleInitial() As String
        Get
            MiddleInitial = mstrMiddleInitial
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrMiddleInitial = String.Empty
            Else
                mstrMiddleInitial = Value.Trim
            End If
        End Set
    End Property

    Public Property LastName() As String
        Get
            LastName = mstrLastName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrLastName = String.Empty
            Else
                mstrLastName = Value.Trim
            End If
        End Set
    End Property

    Public Property Address1() As String
        Get
            Address1 = mstrAddress1
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAddress1 = String.Empty
            Else
                mstrAddress1 = Value.Trim
            End If
        End Set
    End Property

    Public Property Address2() As String
        Get
            Address2 = mstrAddress2
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAddress2 = String.Empty
            Else
                mstrAddress2 = Value.Trim
            End If
        End Set
    End Property

    Public Property City() As String
        Get
            City = mstrCity
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCity = String.Empty
            Else
                mstrCity = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike most getters this one uses Return, with the same effect. Because mstrProvince has no
    ''' initialiser, it returns Nothing until Province is set or the full constructor supplies a
    ''' value.
    ''' </summary>
    Public Property Province() As String
        Get
            Return mstrProvince
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrProvince = String.Empty
            Else
                mstrProvince = Value.Trim
            End If
        End Set
    End Property

    Public Property PostalCode() As String
        Get
            PostalCode = mstrPostalCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPostalCode = String.Empty
            Else
                mstrPostalCode = Value.Trim
            End If
        End Set
    End Property

    Public Property PhoneNumber() As String
        Get
            PhoneNumber = mstrPhoneNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPhoneNumber = String.Empty
            Else
                mstrPhoneNumber = Value.Trim
            End If
        End Set
    End Property

    Public Property FaxNumber() As String
        Get
            FaxNumber = mstrFaxNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrFaxNumber = String.Empty
            Else
                mstrFaxNumber = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' After trimming, Validate passes this value to mgrGXEmployees.CheckSIN, and
    ''' IsValidForInsertUpdateGen then requires exactly nine characters.
    ''' </summary>
    Public Property SIN() As String
        Get
            SIN = mstrSIN
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrSIN = String.Empty
            Else
                mstrSIN = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores the date as given; an unset expiry is represented by cndtEmptyDate, which
    ''' SINExpiryDateNullable translates to and from Nothing.
    ''' </summary>
    Public Property SINExpiryDate() As Date
        Get
            SINExpiryDate = mdtmSINExpiryDate
        End Get
        Set(ByVal Value As Date)
            mdtmSINExpiryDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps cndtEmptyDate to Nothing in both directions. Setting Nothing stores cndtEmptyDate, and
    ''' reading it back yields Nothing again, so callers binding nullable controls never see the
    ''' placeholder date.
    ''' </summary>
    Public Property SINExpiryDateNullable() As Nullable(Of Date)
        Get
            If mdtmSINExpiryDate <> cndtEmptyDate Then
                Return mdtmSINExpiryDate
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue Then
                mdtmSINExpiryDate = Value.Value
            Else
                mdtmSINExpiryDate = cndtEmptyDate
            End If
        End Set
    End Property

    Public Property UseDefaultDeductionAmounts() As Boolean
        Get
            UseDefaultDeductionAmounts = mblnUseDefaultDeductionAmounts
        End Get
        Set(ByVal Value As Boolean)
            mblnUseDefaultDeductionAmounts = Value
        End Set
    End Property

    Public Property DateOfBirth() As Date
        Get
            DateOfBirth = mdtmDateOfBirth
        End Get
        Set(ByVal Value As Date)
            mdtmDateOfBirth = Value
        End Set
    End Property

    Public Property DateHired() As Date
        Get
            DateHired = mdtmDateHired
        End Get
        Set(ByVal Value As Date)
            mdtmDateHired = Value
        End Set
    End Property

    ''' <summary>
    ''' A non-empty value here must agree with Status: Validate requires a termination date exactly
    ''' when Status is "T".
    ''' </summary>
    Public Property DateTerminated() As Date
        Get
            DateTerminated = mdtmDateTerminated
        End Get
        Set(ByVal Value As Date)
            mdtmDateTerminated = Value
        End Set
    End Property

    ''' <summary>
    ''' Same translation as SINExpiryDateNullable: a date equal to cndtEmptyDate reads as Nothing,
    ''' and assigning Nothing writes cndtEmptyDate.
    ''' </summary>
    Public Property DateTerminatedNullable() As Nullable(Of Date)
        Get
            If mdtmDateTerminated <> cndtEmptyDate Then
                Return mdtmDateTerminated
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue Then
                mdtmDateTerminated = Value.Value
            Else
                mdtmDateTerminated = cndtEmptyDate
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value "QC" switches on extra rules elsewhere: CheckRL1Number only checks RL1Number when
    ''' TaxTable is "QC", and deductions of type "G" are rejected for any other tax table.
    ''' </summary>
    Public Property TaxTable() As String
        Get
            TaxTable = mstrTaxTable
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTaxTable = String.Empty
            Else
                mstrTaxTable = Value.Trim
            End If
        End Set
    End Property

    Public Property PayCycle() As String
        Get
            PayCycle = mstrPayCycle
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPayCycle = String.Empty
            Else
                mstrPayCycle = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validate compares this value with "T" to decide whether DateTerminated must be filled in,
    ''' must not precede DateHired, or must stay empty.
    ''' </summary>
    Public Property Status() As String
        Get
            Status = mstrStatus
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrStatus = String.Empty
            Else
                mstrStatus = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validate compares this value with the string "0"; any other value requires a vacation pay
    ''' expense account while vacation pay is in use.
    ''' </summary>
    Public Property RetainVacationPay() As String
        Get
            RetainVacationPay = mstrRetainVacationPay
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRetainVacationPay = String.Empty
            Else
                mstrRetainVacationPay = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Math.Round without a mode uses banker's rounding to four places, so 2.00005 is stored as
    ''' 2.0000 and 2.00015 as 2.0002; the range check later sees the rounded value.
    ''' </summary>
    Public Property AccruedVacationPay() As Decimal
        Get
            AccruedVacationPay = mdecAccruedVacationPay
        End Get
        Set(ByVal Value As Decimal)
            mdecAccruedVacationPay = Math.Round(Value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Must be empty or a 36-character key of an account that exists, has type code "E" and is
    ''' postable; IsValidForInsertUpdateGen loads the account through GetVacationPayExpenseAccount
    ''' to check this.
    ''' </summary>
    Public Property VacationPayExpenseAccountID() As String
        Get
            VacationPayExpenseAccountID = mstrVacationPayExpenseAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrVacationPayExpenseAccountID = String.Empty
            Else
                mstrVacationPayExpenseAccountID = Value.Trim
            End If
        End Set
    End Property

    Public Property VacationOnVacationPay() As Boolean
        Get
            VacationOnVacationPay = mblnVacationOnVacationPay
        End Get
        Set(ByVal Value As Boolean)
            mblnVacationOnVacationPay = Value
        End Set
    End Property

    ''' <summary>
    ''' Rounded to four places like the other amounts. A negative result then fails validation
    ''' because the minimum is 0.
    ''' </summary>
    Public Property AccruedAdvances() As Decimal
        Get
            AccruedAdvances = mdecAccruedAdvances
        End Get
        Set(ByVal Value As Decimal)
            mdecAccruedAdvances = Math.Round(Value, 4)
        End Set
    End Property

    Public Property TD1ClaimProvincial() As Decimal
        Get
            TD1ClaimProvincial = mdecTD1ClaimProvincial
        End Get
        Set(ByVal Value As Decimal)
            mdecTD1ClaimProvincial = Math.Round(Value, 4)
        End Set
    End Property

    Public Property TD1ClaimFederal() As Decimal
        Get
            TD1ClaimFederal = mdecTD1ClaimFederal
        End Get
        Set(ByVal Value As Decimal)
            mdecTD1ClaimFederal = Math.Round(Value, 4)
        End Set
    End Property

    Public Property RL1Number() As String
        Get
            RL1Number = mstrRL1Number
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRL1Number = String.Empty
            Else
                mstrRL1Number = Value.Trim
            End If
        End Set
    End Property

    Public Property RL1BoxOSource() As String
        Get
            RL1BoxOSource = mstrRL1BoxOSource
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRL1BoxOSource = String.Empty
            Else
                mstrRL1BoxOSource = Value.Trim
            End If
        End Set
    End Property

    Public Property RPPRegistrationNumber() As String
        Get
            RPPRegistrationNumber = mstrRPPRegistrationNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRPPRegistrationNumber = String.Empty
            Else
                mstrRPPRegistrationNumber = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rounded to five places, one more than the other amounts. For example, 0.999949 becomes
    ''' 0.99995, which is above the 0.9999 maximum and fails validation.
    ''' </summary>
    Public Property WCBRate() As Decimal
        Get
            WCBRate = mdecWCBRate
        End Get
        Set(ByVal Value As Decimal)
            mdecWCBRate = Math.Round(Value, 5)
        End Set
    End Property
#End Region

#Region "Validate"
    ''' <summary>
    ''' Applies the generic structural rules in a fixed order (keys, lengths, static lists, dates,
    ''' ranges, account references, uniqueness) and stops at the first violation. The caller gets
    ''' False and finds the reason in glbError, where the field argument is the matching menmFields
    ''' value.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        Dim clsGXEmployees As clsGXEmployees = Nothing
        Dim clsGXAccounts As clsGXAccounts
        Dim dtmDate As Date
        Dim decTemp As Decimal

        ' Len returns 0 for an empty string, so a new record with no RowID passes. Any non-empty
        ' value must be exactly 36 characters; a 35-character value is rejected with 4754.
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            Call glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If (Len(mstrEmployeeID) <> 0) And (Len(mstrEmployeeID) <> 36) Then
            Call glbError.SetError(4754, menmFields.EmployeeID, "EmployeeID", "", "")
            Return False
        End If

        ' Shared pattern for every length pair: the maximum is tested first, so a value can only
        ' fail the minimum if it is within the maximum.
        If Len(mstrEmployeeNumber) > mcintEmployeeNumberMaxLength Then
            Call glbError.SetError(3014, menmFields.EmployeeNumber, "EmployeeNumber", "", "")
            Return False
        ElseIf Len(mstrEmployeeNumber) < mcintEmployeeNumberMinLength Then
            Call glbError.SetError(4751, menmFields.EmployeeNumber, "EmployeeNumber", "", "")
            Return False
        End If

        If Len(mstrTag) > mcintTagMaxLength Then
            Call glbError.SetError(3014, menmFields.Tag, "Tag", "", "")
            Return False
        ElseIf Len(mstrTag) < mcintTagMinLength Then
            Call glbError.SetError(4751, menmFields.Tag, "Tag", "", "")
            Return False
        End If

        If Len(mstrFirstName) > mcintFirstNameMaxLength Then
            Call glbError.SetError(3014, menmFields.FirstName, "FirstName", "", "")
            Return False
        ElseIf Len(mstrFirstName) < mcintFirstNameMinLength Then
            Call glbError.SetError(4751, menmFields.FirstName, "FirstName", "", "")
            Return False
        End If

        If Len(mstrMiddleInitial) > mcintMiddleInitialMaxLength Then
            Call glbError.SetError(3014, menmFields.MiddleInitial, "MiddleInitial", "", "")
            Return False
        ElseIf Len(mstrMiddleInitial) < mcintMiddleInitialMinLength Then
            Call glbError.SetError(4751, menmFields.MiddleInitial, "MiddleInitial", "", "")
            Return False
        End If

        If Len(mstrLastName) > mcintLastNameMaxLength Then
            Call glbError.SetError(3014, menmFields.LastName, "LastName", "", "")
            Return False
        ElseIf Len(mstrLastName) < mcintLastNameMinLength Then
            Call glbError.SetError(4751, menmFields.LastName, "LastName", "", "")
            Return False
        End If

        If Len(mstrAddress1) > mcintAddress1MaxLength Then
            Call glbError.SetError(3014, menmFields.Address1, "Address1", "", "")
            Return False
        ElseIf Len(mstrAddress1) < mcintAddress1MinLength Then
            Call glbError.SetError(4751, menmFields.Address1, "Address1", "", "")
            Return False
        End If

        If Len(mstrAddress2) > mcintAddress2MaxLength Then
            Call glbError.SetError(3014, menmFields.Address2, "Address2", "", "")
            Return False
        ElseIf Len(mstrAddress2) < mcintAddress2MinLength Then
            Call glbError.SetError(4751, menmFields.Address2, "Address2", "", "")
            Return False
        End If

        If Len(mstrCity) > mcintCityMaxLength Then
            Call glbError.SetError(3014, menmFields.City, "City", "", "")
            Return False
        ElseIf Len(mstrCity) < mcintCityMinLength Then
            Call glbError.SetError(4751, menmFields.City, "City", "", "")
            Return False
        End If

        ' Province must be a value known to mgrGXStatic under its Province list; the result for an
        ' empty or unset value depends on StExists.
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrProvince) = False Then
            Call glbError.SetError(3029, menmFields.Province, "Province", "", "")
            Return False
        End If

        If Len(mstrPostalCode) > mcintPostalCodeMaxLength Then
            Call glbError.SetError(3014, menmFields.PostalCode, "PostalCode", "", "")
            Return False
        ElseIf Len(mstrPostalCode) < mcintPostalCodeMinLength Then
            Call glbError.SetError(4751, menmFields.PostalCode, "PostalCode", "", "")
            Return False
        End If

        If Len(mstrPhoneNumber) > mcintPhoneNumberMaxLength Then
            Call glbError.SetError(3014, menmFields.PhoneNumber, "PhoneNumber", "", "")
            Return False
        ElseIf Len(mstrPhoneNumber) < mcintPhoneNumberMinLength Then
            Call glbError.SetError(4751, menmFields.PhoneNumber, "PhoneNumber", "", "")
            Return False
        End If

        If Len(mstrFaxNumber) > mcintFaxNumberMaxLength Then
            Call glbError.SetError(3014, menmFields.FaxNumber, "FaxNumber", "", "")
            Return False
        ElseIf Len(mstrFaxNumber) < mcintFaxNumberMinLength Then
            Call glbError.SetError(4751, menmFields.FaxNumber, "FaxNumber", "", "")
            Return False
        End If

        If Len(mstrSIN) > mcintSINMaxLength Then
            Call glbError.SetError(3014, menmFields.SIN, "SIN", "", "")
            Return False
        ElseIf Len(mstrSIN) < mcintSINMinLength Then
            Call glbError.SetError(4751, menmFields.SIN, "SIN", "", "")
            Return False
        End If

        ' The expiry date is optional: when it equals cndtEmptyDate the lower-bound check is
        ' skipped entirely.
        If mdtmSINExpiryDate <> cndtEmptyDate Then
            dtmDate = #1/1/1900#
            If mdtmSINExpiryDate < dtmDate Then
                Call glbError.SetError(3362, menmFields.SINExpiryDate, "SINExpiryDate", "", "")
                Return False
            End If
        End If

        ' Date of birth and hire date are always compared with the lower bound. In the public
        ' entry points, Validate has already rejected them when they equal cndtEmptyDate.
        dtmDate = #1/1/1900#
        If mdtmDateOfBirth < dtmDate Then
            Call glbError.SetError(3362, menmFields.DateOfBirth, "DateOfBirth", "", "")
            Return False
        End If

        dtmDate = #1/1/1900#
        If mdtmDateHired < dtmDate Then
            Call glbError.SetError(3362, menmFields.DateHired, "DateHired", "", "")
            Return False
        End If

        ' As with the SIN expiry, an empty termination date skips the bound check; the rules
        ' linking it to Status are in Validate.
        If mdtmDateTerminated <> cndtEmptyDate Then
            dtmDate = #1/1/1900#
            If mdtmDateTerminated < dtmDate Then
                Call glbError.SetError(3362, menmFields.DateTerminated, "DateTerminated", "", "")
                Return False
            End If
        End If

        ' TaxTable is looked up in the same Province static list used for Province, so its allowed
        ' values are whatever that list contains.
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrTaxTable) = False Then
            Call glbError.SetError(3029, menmFields.TaxTable, "TaxTable", "", "")
            Return False
        End If

        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PayCycle, mstrPayCycle) = False Then
            Call glbError.SetError(3029, menmFields.PayCycle, "PayCycle", "", "")
            Return False
        End If

        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.EmployeeStatus, mstrStatus) = False Then
            Call glbError.SetError(3029, menmFields.Status, "Status", "", "")
            Return False
        End If

        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.RetainVacation, mstrRetainVacationPay) = False Then
            Call glbError.SetError(3029, menmFields.RetainVacationPay, "RetainVacationPay", "", "")
            Return False
        End If

        ' Inclusive range test: 99999999.99 passes, while 100000000.00 or -100000000.00 fails with
        ' 4752, and the min and max are passed to the error as strings.
        If mcdecAccruedVacationPayMinValue > mdecAccruedVacationPay Or mdecAccruedVacationPay > mcdecAccruedVacationPayMaxValue Then
            Call glbError.SetError(4752, menmFields.AccruedVacationPay, "AccruedVacationPay", mcdecAccruedVacationPayMinValue.ToString, mcdecAccruedVacationPayMaxValue.ToString)
            Return False
        End If

        ' Same empty-or-36 rule as RowID and EmployeeID, checked before any lookup so that the
        ' account search only ever receives a key of that length.
        If (Len(mstrVacationPayExpenseAccountID) <> 0) And (Len(mstrVacationPayExpenseAccountID) <> 36) Then
            Call glbError.SetError(4754, menmFields.VacationPayExpenseAccountID, "VacationPayExpenseAccountID", "", "")
            Return False
        End If

        ' These account checks run only when an expense account is set. Validate decides
        ' separately whether one is required.
        If mstrVacationPayExpenseAccountID <> String.Empty Then
            clsGXAccounts = GetVacationPayExpenseAccount()
            If clsGXAccounts Is Nothing Then
                Call glbError.SetError(3018, menmFields.VacationPayExpenseAccountID, "VacationPayExpenseAccountID", "", "")
                Return False
            End If
            ' InStr searches for the type code inside the one-character string "E", so a type code
            ' of "E" passes and a code such as "A" returns 0 and is rejected with 4765.
            If InStr("E", clsGXAccounts.TypeCode) = 0 Then
                Call glbError.SetError(4765, menmFields.VacationPayExpenseAccountID, "VacationPayExpenseAccountID", "", "")
                Return False
            End If
            If clsGXAccounts.IsPostable = False Then
                Call glbError.SetError(4764, menmFields.VacationPayExpenseAccountID, "VacationPayExpenseAccountID", "", "")
                Return False
            End If
        End If

        If mcdecAccruedAdvancesMinValue > mdecAccruedAdvances Or mdecAccruedAdvances > mcdecAccruedAdvancesMaxValue Then
            Call glbError.SetError(4752, menmFields.AccruedAdvances, "AccruedAdvances", mcdecAccruedAdvancesMinValue.ToString, mcdecAccruedAdvancesMaxValue.ToString)
            Return False
        End If

        If mcdecTD1ClaimProvincialMinValue > mdecTD1ClaimProvincial Or mdecTD1ClaimProvincial > mcdecTD1ClaimProvincialMaxValue Then
            Call glbError.SetError(4752, menmFields.TD1ClaimProvincial, "TD1ClaimProvincial", mcdecTD1ClaimProvincialMinValue.ToString, mcdecTD1ClaimProvincialMaxValue.ToString)
            Return False
        End If

        If mcdecTD1ClaimFederalMinValue > mdecTD1ClaimFederal Or mdecTD1ClaimFederal > mcdecTD1ClaimFederalMaxValue Then
            Call glbError.SetError(4752, menmFields.TD1ClaimFederal, "TD1ClaimFederal", mcdecTD1ClaimFederalMinValue.ToString, mcdecTD1ClaimFederalMaxValue.ToString)
            Return False
        End If

        If Len(mstrRL1Number) > mcintRL1NumberMaxLength Then
            Call glbError.SetError(3014, menmFields.RL1Number, "RL1Number", "", "")
            Return False
        ElseIf Len(mstrRL1Number) < mcintRL1NumberMinLength Then
            Call glbError.SetError(4751, menmFields.RL1Number, "RL1Number", "", "")
            Return False
        End If

        ' VB string comparison treats Nothing as equal to an empty string, so an unset
        ' RL1BoxOSource skips the static-list check, just as an empty one does.
        If mstrRL1BoxOSource <> String.Empty Then
            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.RL1BoxOSource, mstrRL1BoxOSource) = False Then
                Call glbError.SetError(3029, menmFields.RL1BoxOSource, "RL1BoxOSource", "", "")
                Return False
            End If
        End If

        If Len(mstrRPPRegistrationNumber) > mcintRPPRegistrationNumberMaxLength Then
            Call glbError.SetError(3014, menmFields.RPPRegistrationNumber, "RPPRegistrationNumber", "", "")
            Return False
        ElseIf Len(mstrRPPRegistrationNumber) < mcintRPPRegistrationNumberMinLength Then
            Call glbError.SetError(4751, menmFields.RPPRegistrationNumber, "RPPRegistrationNumber", "", "")
            Return False
        End If

        If mcdecWCBRateMinValue > mdecWCBRate Or mdecWCBRate > mcdecWCBRateMaxValue Then
            Call glbError.SetError(4752, menmFields.WCBRate, "WCBRate", mcdecWCBRateMinValue.ToString, mcdecWCBRateMaxValue.ToString)
            Return False
        End If

        ' Uniqueness is checked last, after all the cheaper local checks. The record passes if no
        ' employee has this number, or if the one found has this record's RowID (an update of
        ' itself). Any other match fails: for example, an insert with an empty RowID that finds an
        ' existing employee with RowID Y fails with 4876 on EmployeeNumber.
        clsGXEmployees = prvGXEmployees.GetByEmployeeNumber(mstrEmployeeNumber)
        If clsGXEmployees Is Nothing OrElse clsGXEmployees.RowID = mstrRowID Then
            ' No record exists with the same values
            Return True
        Else
            Call glbError.SetError(4876, menmFields.EmployeeNumber, "EmployeeNumber", "", "")
            Return False
        End If
    End Function

	''' <summary>
	''' Generic delete rules: the employee must still exist and must not be referenced by any pay
	''' cheque. The existence error carries no field, while the pay cheque error names the
	''' PayCheques table description.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean
		
		If prvGXEmployees.Exists(mstrEmployeeID) = False Then
			Call glbError.SetError(3017, "", "", "")
			Return False
		End If
		
		' Any pay cheque recorded against this EmployeeID blocks the delete; a count of zero is
		' required.
		If prvGXPayCheques.CountByEmployeeID(mstrEmployeeID) > 0 Then
			Call glbError.SetError(3016, menmFields.EmployeeID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayCheques), "", "")
			Return False
		End If
		
		Return True
	End Function
#End Region

#Region "Joins"
    ''' <summary>
    ''' Returns Nothing without querying when no account ID is set; otherwise the result of
    ''' prvGXAccounts.GetByKey, which IsValidForInsertUpdateGen treats as missing when it is
    ''' Nothing.
    ''' </summary>
    Public Function GetVacationPayExpenseAccount() As clsGXAccounts
        If mstrVacationPayExpenseAccountID = String.Empty Then Return Nothing

        Return prvGXAccounts.GetByKey(mstrVacationPayExpenseAccountID)
    End Function
#End Region

#Region "ListKeys/TempKey"
    ''' <summary>
    ''' The list key is the EmployeeID, so records not yet saved and still without an EmployeeID all
    ''' share the empty key.
    ''' </summary>
    Public Function GetListKey() As String
        Return Me.EmployeeID
    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Every field here is a string, date, decimal or
    ''' boolean, so changing a property on the copy does not alter the original.
    ''' </summary>
    Public Function Clone() As clsGXEmployees
        Return CType(Me.MemberwiseClone, clsGXEmployees)
    End Function

    ''' <summary>
    ''' Assigns fields directly and bypasses the property setters, so arguments are not trimmed,
    ''' Nothing is kept as Nothing and decimals are not rounded. RowID, EmployeeID and TempKey are
    ''' not among the parameters and keep their defaults.
    ''' </summary>
    Public Sub New(ByVal strEmployeeNumber As String _
                   , ByVal strTag As String _
                   , ByVal strFirstName As String _
                   , ByVal strMiddleInitial As String _
                   , ByVal strLastName As String _
                   , ByVal strAddress1 As String _
                   , ByVal strAddress2 As String _
                   , ByVal strCity As String _
                   , ByVal strProvince As String _
                   , ByVal strPostalCode As String _
                   , ByVal strPhoneNumber As String _
                   , ByVal strFaxNumber As String _
                   , ByVal strSIN As String _
                   , ByVal dtmSINExpiryDate As Date _
                   , ByVal blnUseDefaultDeductionAmounts As Boolean _
                   , ByVal dtmDateOfBirth As Date _
                   , ByVal dtmDateHired As Date _
                   , ByVal dtmDateTerminated As Date _
                   , ByVal strTaxTable As String _
                   , ByVal strPayCycle As String _
                   , ByVal strStatus As String _
                   , ByVal strRetainVacationPay As String _
                   , ByVal decAccruedVacationPay As Decimal _
                   , ByVal strVacationPayExpenseAccountID As String _
                   , ByVal blnVacationOnVacationPay As Boolean _
                   , ByVal decAccruedAdvances As Decimal _
                   , ByVal decTD1ClaimProvincial As Decimal _
                   , ByVal decTD1ClaimFederal As Decimal _
                   , ByVal strRL1Number As String _
                   , ByVal strRL1BoxOSource As String _
                   , ByVal strRPPRegistrationNumber As String _
                   , ByVal decWCBRate As Decimal)
        mstrEmployeeNumber = strEmployeeNumber
        mstrTag = strTag
        mstrFirstName = strFirstName
        mstrMiddleInitial = strMiddleInitial
        mstrLastName = strLastName
        mstrAddress1 = strAddress1
        mstrAddress2 = strAddress2
        mstrCity = strCity
        mstrProvince = strProvince
        mstrPostalCode = strPostalCode
        mstrPhoneNumber = strPhoneNumber
        mstrFaxNumber = strFaxNumber
        mstrSIN = strSIN
        mdtmSINExpiryDate = dtmSINExpiryDate
        mblnUseDefaultDeductionAmounts = blnUseDefaultDeductionAmounts
        mdtmDateOfBirth = dtmDateOfBirth
        mdtmDateHired = dtmDateHired
        mdtmDateTerminated = dtmDateTerminated
        mstrTaxTable = strTaxTable
        mstrPayCycle = strPayCycle
        mstrStatus = strStatus
        mstrRetainVacationPay = strRetainVacationPay
        mdecAccruedVacationPay = decAccruedVacationPay
        mstrVacationPayExpenseAccountID = strVacationPayExpenseAccountID
        mblnVacationOnVacationPay = blnVacationOnVacationPay
        mdecAccruedAdvances = decAccruedAdvances
        mdecTD1ClaimProvincial = decTD1ClaimProvincial
        mdecTD1ClaimFederal = decTD1ClaimFederal
        mstrRL1Number = strRL1Number
        mstrRL1BoxOSource = strRL1BoxOSource
        mstrRPPRegistrationNumber = strRPPRegistrationNumber
        mdecWCBRate = decWCBRate
    End Sub

    ''' <summary>
    ''' Leaves every field at its declared default, so Province, TaxTable, PayCycle, Status,
    ''' RetainVacationPay and RL1BoxOSource stay Nothing until assigned.
    ''' </summary>
    Public Sub New()

    End Sub

	''' <summary>
	''' Plain storage with no trimming and no conversion of Nothing, unlike the other string
	''' properties.
	''' </summary>
	Public Property TempKey() As String
		Get
			Return mstrTempKey
		End Get
		Set(ByVal Value As String)
			mstrTempKey = Value
		End Set
	End Property
	
#End Region

#Region " Friend Routines"
    ''' <summary>
    ''' Joins the names with a single space: FirstName "A" and LastName "B" give "A B". Empty parts
    ''' are not skipped, so an empty first name yields " B".
    ''' </summary>
    Public Function GetFullName() As String
        Return FirstName & " " & LastName
    End Function

    ''' <summary>
    ''' Last name first with a comma: FirstName "A" and LastName "B" give "B, A".
    ''' </summary>
    Public Function GetFullNamePicker() As String
        ' Suitable for SelectPickers
        Return LastName & ", " & FirstName
    End Function

    ''' <summary>
    ''' Runs the checks in order: business rules, then pay types, benefits and deductions, then the
    ''' generic rules. The first failure wins, so a duplicate pay type is reported even if the
    ''' employee number is also taken. The lists must not be Nothing because each validator
    ''' enumerates them.
    ''' </summary>
    Public Function IsValidForInsert(ByVal lstPayTypes As List(Of clsGXEmployeePayTypes), ByVal lstBenefits As List(Of clsGXEmployeeBenefits), ByVal lstDeductions As List(Of clsGXEmployeeDeductions)) As Boolean
        Dim intErrorCode As Integer

        If Validate() = False Then Return False
        If ValidatePayTypes(lstPayTypes) = False Then Return False
        If ValidateBenefits(lstBenefits) = False Then Return False
        If ValidateDeductions(lstDeductions) = False Then Return False

        ' A uniqueness failure from the generic rules (4876 on EmployeeNumber) is replaced by
        ' error 4878 with no field; every other generic error is passed on unchanged.
        If IsValidForInsertUpdateGen() = False Then
            intErrorCode = glbError.ErrorCode
            If intErrorCode = 4876 Then
                If glbError.ErrorField = menmFields.EmployeeNumber Then
                    Call glbError.SetError(4878, "", "", "")
                End If
            End If

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Checks only the employee itself: the business rules and the generic rules, with the same
    ''' uniqueness error remapping as IsValidForInsert. Pay types, benefits and deductions are not
    ''' examined.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean
        Dim intErrorCode As Integer

        If Validate() = False Then Return False

        If IsValidForInsertUpdateGen() = False Then
            intErrorCode = glbError.ErrorCode
            If intErrorCode = 4876 Then
                If glbError.ErrorField = menmFields.EmployeeNumber Then
                    Call glbError.SetError(4878, "", "", "")
                End If
            End If

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' An update that includes the child lists runs exactly the same checks as an insert; the RowID
    ''' comparison in the uniqueness check is what lets an existing record keep its own number.
    ''' </summary>
    Public Function IsValidForUpdate(ByVal lstPayTypes As List(Of clsGXEmployeePayTypes), ByVal lstBenefits As List(Of clsGXEmployeeBenefits), ByVal lstDeductions As List(Of clsGXEmployeeDeductions)) As Boolean
        Return IsValidForInsert(lstPayTypes, lstBenefits, lstDeductions)
    End Function

    ''' <summary>
    ''' Both accrued-balance checks run before the generic delete rules, so an employee with accrued
    ''' vacation is reported with 335 even if the employee no longer exists. Each count result is
    ''' used directly as the If condition, so any non-zero count blocks the delete.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        If prvGXEmployees.CountAccuredVacationByEmpNo(EmployeeID) Then
            Call glbError.SetError(335, "", "", "")
            Return False
        End If

        If prvGXEmployees.CountAccuredAdvancesByEmpNo(EmployeeID) Then
            Call glbError.SetError(334, "", "", "")
            Return False
        End If

        ' Existence and pay cheque references are checked only after both accrued-balance checks
        ' pass.
        If IsValidForDeleteGen() = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Business rules, checked in a fixed order and reported with their own error codes before the
    ''' generic length checks run. Because EmployeeNumber, Tag, LastName and FirstName are rejected
    ''' here when empty, the generic minimum-length errors for those fields are not reached through
    ''' the public entry points.
    ''' </summary>
    Private Function Validate() As Boolean
        If EmployeeNumber = String.Empty Then
            Call glbError.SetError(1249, menmFields.EmployeeNumber, "", "", "")
            Return False
        End If

        If Tag = String.Empty Then
            Call glbError.SetError(329, menmFields.Tag, "", "", "")
            Return False
        End If

        If LastName = String.Empty Then
            Call glbError.SetError(353, menmFields.LastName, "", "", "")
            Return False
        End If

        If FirstName = String.Empty Then
            Call glbError.SetError(354, menmFields.FirstName, "", "", "")
            Return False
        End If

        ' The SIN must pass mgrGXEmployees.CheckSIN; the exact nine-character length is enforced
        ' later by the generic rules.
        If mgrGXEmployees.CheckSIN(SIN) = False Then
            Call glbError.SetError(246, menmFields.SIN, "", "", "")
            Return False
        End If

        ' Birth and hire dates are mandatory: a value equal to cndtEmptyDate fails here, before
        ' the generic lower-bound check.
        If DateOfBirth = cndtEmptyDate Then
            Call glbError.SetError(351, menmFields.DateOfBirth, "", "", "")
            Return False
        End If

        If DateHired = cndtEmptyDate Then
            Call glbError.SetError(352, menmFields.DateHired, "", "", "")
            Return False
        End If

        ' Uses non-short-circuit And, so all three parts are always evaluated. An expense account
        ' is required only when vacation pay is in use, RetainVacationPay is anything other than
        ' "0", and no account ID is set.
        If (mgrGXPayrollSettings.VacationPayUsed() And RetainVacationPay <> "0" And VacationPayExpenseAccountID = "") Then
            Call glbError.SetError(675, menmFields.VacationPayExpenseAccountID, "", "", "")
            Return False
        End If

        ' A status of "T" needs a termination date. The next check then requires that date to be
        ' no earlier than the hire date; a termination one day before hiring fails with 2111.
        If DateTerminated = cndtEmptyDate And Status = "T" Then
            Call glbError.SetError(201, menmFields.DateTerminated, "", "", "")
            Return False
        End If

        If DateTerminated < DateHired And Status = "T" Then
            Call glbError.SetError(2111, menmFields.DateTerminated, "", "", "")
            Return False
        End If

        ' The reverse rule: any status other than "T" must leave the termination date empty, so a
        ' date set on an active employee fails with 234.
        If DateTerminated <> cndtEmptyDate And Status <> "T" Then
            Call glbError.SetError(234, menmFields.DateTerminated, "", "", "")
            Return False
        End If

        ' CheckRL1Number records its own error, so this only passes its False result on.
        If CheckRL1Number() = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Requires at least one pay type and no PayTypeID twice. The Hashtable records IDs already
    ''' seen; checking ContainsKey before Add avoids the exception that Hashtable.Add throws for a
    ''' duplicate key.
    ''' </summary>
    Private Function ValidatePayTypes(ByVal lstPayTypes As List(Of clsGXEmployeePayTypes)) As Boolean
        Dim htbExistingPayTypes As New Hashtable ' avoid repetition
        Dim clsEmployeePayTypes As clsGXEmployeePayTypes

        ' An empty list fails with 670 before the loop; benefits and deductions have no such
        ' minimum.
        If lstPayTypes.Count = 0 Then
            ' No paytypes associated with an employee is wrong
            Call glbError.SetError(670, clsGXEmployeePayTypes.menmFields.PayTypeID, "", "", "")
            Return False
        End If

        For Each clsEmployeePayTypes In lstPayTypes
            ' For IDs [A, B, A] the first two are added and the third is found already present, so
            ' the method fails with 682 on PayTypeID.
            If htbExistingPayTypes.ContainsKey(clsEmployeePayTypes.PayTypeID) Then
                ' PayType already exists in the employee's PayType list
                Call glbError.SetError(682, clsGXEmployeePayTypes.menmFields.PayTypeID, "", "", "")
                Return False
            Else
                htbExistingPayTypes.Add(clsEmployeePayTypes.PayTypeID, clsEmployeePayTypes.PayTypeID)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Same duplicate detection as ValidatePayTypes, but an empty benefit list is accepted and
    ''' simply returns True.
    ''' </summary>
    Private Function ValidateBenefits(ByVal lstBenefits As List(Of clsGXEmployeeBenefits)) As Boolean
        Dim htbExistingBenefits As New Hashtable ' avoid repetition
        For Each clsEmployeeBenefits As clsGXEmployeeBenefits In lstBenefits
            If htbExistingBenefits.ContainsKey(clsEmployeeBenefits.BenefitID) Then
                ' Benefit already exists in the employee's Benefit list
                Call glbError.SetError(682, clsGXEmployeeBenefits.menmFields.BenefitID, "", "", "")
                Return False
            Else
                htbExistingBenefits.Add(clsEmployeeBenefits.BenefitID, clsEmployeeBenefits.BenefitID)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Rejects repeated DeductionIDs like the other list checks, and also looks up each new
    ''' deduction to check its type against this employee's tax table.
    ''' </summary>
    Private Function ValidateDeductions(ByVal lstDeductions As List(Of clsGXEmployeeDeductions)) As Boolean
        Dim htbExistingDeductions As New Hashtable ' avoid repetition
        For Each clsEmployeeDeductions As clsGXEmployeeDeductions In lstDeductions
            If htbExistingDeductions.ContainsKey(clsEmployeeDeductions.DeductionID) Then
                ' Deduction already exists in the employee's Deduction list
                Call glbError.SetError(682, clsGXEmployeeDeductions.menmFields.DeductionID, "", "", "")
                Return False
            Else
                htbExistingDeductions.Add(clsEmployeeDeductions.DeductionID, clsEmployeeDeductions.DeductionID)
                ' A deduction of type "G" is allowed only for an employee whose TaxTable is "QC";
                ' for example, a "G" deduction with TaxTable "ON" fails with 2026. The lookup runs
                ' once per distinct ID, because duplicates return earlier.
                If prvGXDeductions.GetByKey(clsEmployeeDeductions.DeductionID).DeductionType = "G" And Me.TaxTable <> "QC" Then
                    Call glbError.SetError(2026, clsGXEmployeeDeductions.menmFields.DeductionID, "", "", "")
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Applies only when TaxTable is "QC": other tax tables, and an empty RL1Number, pass
    ''' immediately. Otherwise the number must be exactly nine characters, so an eight-character
    ''' value fails with 1940, while the generic rules cap every RL1Number at nine.
    ''' </summary>
    Private Function CheckRL1Number() As Boolean
        If TaxTable <> "QC" Then Return True
        If RL1Number.Length = 0 Then
            Return True
        End If
        If RL1Number.Length <> 9 Then
            Call glbError.SetError(1940, menmFields.RL1Number, "", "", "")
            Return False
        End If

        Return True
    End Function

#End Region
End Class
End Namespace
