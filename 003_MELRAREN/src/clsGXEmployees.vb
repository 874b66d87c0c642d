' Holds one employee payroll record in memory, with one field and one property per column, and
' decides whether that record may be inserted, updated or deleted. The property setters clean
' values as they arrive: strings are trimmed and Nothing becomes an empty string, money amounts
' are rounded to four places and WCBRate to five. The insert and update checks run in a fixed
' order: Validate applies the payroll business rules, the list-taking overloads then check pay
' types, benefits and deductions, and IsValidForInsertUpdateGen applies column lengths, ranges,
' lookup-list membership, account rules and the employee number uniqueness lookup. Every check
' stops at its first failure after recording the reason in glbError, so a caller that gets False
' reads the cause from glbError. The IAEPickerData members key list entries by EmployeeID and show
' them as "Last, First".
Option Strict On
Option Explicit On
Option Infer On

Imports System.Collections.Generic
Imports GARDENIA

''' <summary>
''' Through IAEPickerData the class supplies RowID, GetListKey, AEToListItem and the list-free
''' IsValidForInsert, IsValidForUpdate and IsValidForDelete. The overloads that take pay type,
''' benefit and deduction lists are separate and are not part of that interface.
''' </summary>
Friend Class clsGXEmployees
    Implements GARDENIA.IAEPickerData
#Region "Generated Code - Modifying this region may result in inconsistent behaviour or data loss if the class is regenerated."
    ' The following members are from table: Employees


    ' Class member variables, corresponding to table columns
    ' They are always referred to with the m symbol

    Protected mstrRowID As String
    ''' <summary>
    ''' Like mstrRowID, this must be empty or 36 characters long to pass IsValidForInsertUpdateGen.
    ''' EmployeeID is the key for the delete checks, GetListKey and AEToListItem, while the employee
    ''' number uniqueness check compares RowID values.
    ''' </summary>
    Protected mstrEmployeeID As String
    Protected mstrEmployeeNumber As String
    Protected mstrTag As String
    Protected mstrFirstName As String
    Protected mstrMiddleInitial As String
    Protected mstrLastName As String
    Protected mstrAddress1 As String
    Protected mstrAddress2 As String
    Protected mstrCity As String
    Protected mstrProvince As String
    Protected mstrPostalCode As String
    Protected mstrPhoneNumber As String
    Protected mstrFaxNumber As String
    Protected mstrSIN As String
    ''' <summary>
    ''' SINExpiryDate and DateTerminated may hold glbConstants.cndtEmptyDate to mean "no date", and
    ''' their Nullable properties translate that value. DateOfBirth and DateHired have no such
    ''' exemption and must hold real dates.
    ''' </summary>
    Protected mdtmSINExpiryDate As Date
    Protected mdtmDateOfBirth As Date
    Protected mdtmDateHired As Date
    Protected mdtmDateTerminated As Date
    Protected mstrTaxTable As String
    Protected mstrPayCycle As String
    Protected mstrStatus As String
    Protected mstrRetainVacationPay As String
    ''' <summary>
    ''' The setters round the decimal fields to four places (five for mdecWCBRate). The
    ''' parameterised constructor writes these fields directly, so values given there are stored
    ''' unrounded.
    ''' </summary>
    Protected mdecAccruedVacationPay As Decimal
    Protected mstrVacationPayExpenseAccountID As String
    Protected mblnVacationOnVacationPay As Boolean
    Protected mdecAccruedAdvances As Decimal
    Protected mdecTD1ClaimProvincial As Decimal
    Protected mdecTD1ClaimFederal As Decimal
    Protected mstrRL1BoxOSource As String
    Protected mstrRPPRegistrationNumber As String
    Protected mdecWCBRate As Decimal
    Protected mstrJobTitle As String
    Protected mstrT4Box45 As String
    Protected mstrT4Box29 As String

    ' Length limits for string columns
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
    ''' Minimum and maximum are both 9, so the SIN must be exactly nine characters: an
    ''' eight-character value fails as too small and a ten-character one as too large. Validate has
    ''' already required mgrGXEmployees.CheckSIN to pass before this length rule is applied.
    ''' </summary>
    Friend Const mcintSINMinLength As Integer = 9
    Friend Const mcintSINMaxLength As Integer = 9
    Friend Const mcintRPPRegistrationNumberMinLength As Integer = 0
    Friend Const mcintRPPRegistrationNumberMaxLength As Integer = 10
    Friend Const mcintJobTitleMinLength As Integer = 0
    Friend Const mcintJobTitleMaxLength As Integer = 100

    ' Value ranges for decimal columns
    Friend Const mcdecAccruedVacationPayMinValue As Decimal = -99999999.99D
    Friend Const mcdecAccruedVacationPayMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAccruedAdvancesMinValue As Decimal = 0D
    Friend Const mcdecAccruedAdvancesMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTD1ClaimProvincialMinValue As Decimal = 0D
    Friend Const mcdecTD1ClaimProvincialMaxValue As Decimal = 99999999.99D
    Friend Const mcdecTD1ClaimFederalMinValue As Decimal = 0D
    Friend Const mcdecTD1ClaimFederalMaxValue As Decimal = 99999999.99D
    ''' <summary>
    ''' WCBRate is the only decimal with no decimal-count check, so the setter's five-place rounding
    ''' decides its final precision. For example, 0.012345 is stored as 0.01234 because Math.Round
    ''' rounds halves to the even digit by default, and that value passes the 0 to 0.9999 range.
    ''' </summary>
    Friend Const mcdecWCBRateMinValue As Decimal = 0D
    Friend Const mcdecWCBRateMaxValue As Decimal = 0.9999D

    ' Field identifiers
    Friend Enum menmFields As Integer
        RowID = 340
        EmployeeID = 341
        EmployeeNumber = 342
        Tag = 343
        FirstName = 344
        MiddleInitial = 345
        LastName = 346
        Address1 = 347
        Address2 = 348
        City = 349
        Province = 350
        PostalCode = 351
        PhoneNumber = 352
        FaxNumber = 353
        SIN = 354
        SINExpiryDate = 355
        DateOfBirth = 356
        DateHired = 357
        DateTerminated = 358
        TaxTable = 359
        PayCycle = 360
        Status = 361
        RetainVacationPay = 362
        AccruedVacationPay = 363
        VacationPayExpenseAccountID = 364
        VacationOnVacationPay = 365
        AccruedAdvances = 366
        TD1ClaimProvincial = 367
        TD1ClaimFederal = 368
        RL1BoxOSource = 369
        RPPRegistrationNumber = 370
        WCBRate = 371
        JobTitle = 372
        T4Box45 = 373
        T4Box29 = 374
    End Enum

    ' Public properties corresponding to table columns
    Public Property RowID() As String Implements GARDENIA.IAEPickerData.RowID
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Each string setter follows this pattern: Nothing becomes String.Empty and any other
            ' value is trimmed, so "  Lee " is stored as "Lee". After a set, the getter never
            ' returns Nothing, and Len in the validation measures the trimmed text.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property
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
    Public Property Province() As String
        Get
            Province = mstrProvince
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
    ''' The raw getter returns whatever is stored, including the empty-date sentinel. Use
    ''' SINExpiryDateNullable when "no date" must be told apart.
    ''' </summary>
    Public Property SINExpiryDate() As Date
        Get
            SINExpiryDate = mdtmSINExpiryDate
        End Get
        Set(ByVal Value As Date)
            mdtmSINExpiryDate = Value
        End Set
    End Property
    Public Property SINExpiryDateNullable() As Date?
        Get
            ' The sentinel reads as Nothing, and setting Nothing stores the sentinel. A sentinel
            ' date is exactly what the DateTooLow check in IsValidForInsertUpdateGen exempts for
            ' this column.
            If mdtmSINExpiryDate <> glbConstants.cndtEmptyDate Then
                SINExpiryDateNullable = mdtmSINExpiryDate
            Else
                SINExpiryDateNullable = Nothing
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue() Then
                mdtmSINExpiryDate = Value.Value
            Else
                mdtmSINExpiryDate = glbConstants.cndtEmptyDate
            End If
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
    ''' <summary>
    ''' No Nullable form exists for DateHired, and Validate rejects the empty-date sentinel here
    ''' with ErPrHireDate.
    ''' </summary>
    Public Property DateHired() As Date
        Get
            DateHired = mdtmDateHired
        End Get
        Set(ByVal Value As Date)
            mdtmDateHired = Value
        End Set
    End Property
    Public Property DateTerminated() As Date
        Get
            DateTerminated = mdtmDateTerminated
        End Get
        Set(ByVal Value As Date)
            mdtmDateTerminated = Value
        End Set
    End Property
    Public Property DateTerminatedNullable() As Date?
        Get
            ' Same sentinel mapping as SINExpiryDateNullable. Validate ties the presence of this
            ' date to Status "T": it is required when Status is "T" and forbidden otherwise.
            If mdtmDateTerminated <> glbConstants.cndtEmptyDate Then
                DateTerminatedNullable = mdtmDateTerminated
            Else
                DateTerminatedNullable = Nothing
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue() Then
                mdtmDateTerminated = Value.Value
            Else
                mdtmDateTerminated = glbConstants.cndtEmptyDate
            End If
        End Set
    End Property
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
    Public Property AccruedVacationPay() As Decimal
        Get
            AccruedVacationPay = mdecAccruedVacationPay
        End Get
        Set(ByVal Value As Decimal)
            ' Math.Round with four places uses round-half-to-even. For example, 10.00005 becomes
            ' 10.0000 and 10.00015 becomes 10.0002. A value such as 12.345 passes through
            ' unchanged and is left for the two-decimal check in IsValidForInsertUpdateGen.
            mdecAccruedVacationPay = Math.Round(Value, 4)
        End Set
    End Property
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
    Public Property AccruedAdvances() As Decimal
        Get
            AccruedAdvances = mdecAccruedAdvances
        End Get
        Set(ByVal Value As Decimal)
            ' Same four-place rounding as AccruedVacationPay; the 0 minimum and the two-decimal
            ' check are applied later, not here.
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
    Public Property WCBRate() As Decimal
        Get
            WCBRate = mdecWCBRate
        End Get
        Set(ByVal Value As Decimal)
            ' Rounds to five places, one more than the money columns. This is the only rounding
            ' WCBRate receives, because no decimal-count check follows.
            mdecWCBRate = Math.Round(Value, 5)
        End Set
    End Property
    Public Property JobTitle() As String
        Get
            JobTitle = mstrJobTitle
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrJobTitle = String.Empty
            Else
                mstrJobTitle = Value.Trim
            End If
        End Set
    End Property
    Public Property T4Box45() As String
        Get
            T4Box45 = mstrT4Box45
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrT4Box45 = String.Empty
            Else
                mstrT4Box45 = Value.Trim
            End If
        End Set
    End Property
    Public Property T4Box29() As String
        Get
            T4Box29 = mstrT4Box29
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrT4Box29 = String.Empty
            Else
                mstrT4Box29 = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Applies the per-column rules in column order and returns False at the first failure, after
    ''' SetError has recorded a code, the menmFields identifier and the column name. Range failures
    ''' also pass the minimum and maximum as text for the message. Validate runs before this method
    ''' in every caller shown here, so for required fields its messages take precedence. The
    ''' uniqueness lookup runs last, after every other check has passed.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objEmp As MELRAREN.clsGXEmployees = Nothing
        ' Both Len tests are always evaluated because And does not short-circuit. An empty value
        ' passes, and so does the 36-character hyphenated GUID form. A 32-character GUID without
        ' hyphens fails with GuidValueInvalid.
        If ((Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXEmployees.menmFields.RowID, "RowID")
            Return False
        End If
        If ((Len(mstrEmployeeID) <> 0) And (Len(mstrEmployeeID) <> 36)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXEmployees.menmFields.EmployeeID, "EmployeeID")
            Return False
        End If
        If Len(mstrEmployeeNumber) > mcintEmployeeNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.EmployeeNumber, "EmployeeNumber")
            Return False
        End If
        ' When this method is reached through IsValidForInsert or IsValidForUpdate, Validate has
        ' already rejected an empty employee number. The same holds for Tag, FirstName and
        ' LastName, so these minimum checks fire only on direct calls.
        If Len(mstrEmployeeNumber) < mcintEmployeeNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.EmployeeNumber, "EmployeeNumber")
            Return False
        End If
        If Len(mstrTag) > mcintTagMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.Tag, "Tag")
            Return False
        End If
        If Len(mstrTag) < mcintTagMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.Tag, "Tag")
            Return False
        End If
        If Len(mstrFirstName) > mcintFirstNameMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.FirstName, "FirstName")
            Return False
        End If
        If Len(mstrFirstName) < mcintFirstNameMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.FirstName, "FirstName")
            Return False
        End If
        If Len(mstrMiddleInitial) > mcintMiddleInitialMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.MiddleInitial, "MiddleInitial")
            Return False
        End If
        If Len(mstrMiddleInitial) < mcintMiddleInitialMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.MiddleInitial, "MiddleInitial")
            Return False
        End If
        If Len(mstrLastName) > mcintLastNameMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.LastName, "LastName")
            Return False
        End If
        If Len(mstrLastName) < mcintLastNameMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.LastName, "LastName")
            Return False
        End If
        If Len(mstrAddress1) > mcintAddress1MaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.Address1, "Address1")
            Return False
        End If
        If Len(mstrAddress1) < mcintAddress1MinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.Address1, "Address1")
            Return False
        End If
        If Len(mstrAddress2) > mcintAddress2MaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.Address2, "Address2")
            Return False
        End If
        If Len(mstrAddress2) < mcintAddress2MinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.Address2, "Address2")
            Return False
        End If
        If Len(mstrCity) > mcintCityMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.City, "City")
            Return False
        End If
        If Len(mstrCity) < mcintCityMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.City, "City")
            Return False
        End If
        ' Province has no empty exemption. The value must exist in the Province static list,
        ' otherwise NotWithinEnumLimits is reported.
        If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrProvince)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXEmployees.menmFields.Province, "Province")
            Return False
        End If
        If Len(mstrPostalCode) > mcintPostalCodeMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.PostalCode, "PostalCode")
            Return False
        End If
        If Len(mstrPostalCode) < mcintPostalCodeMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.PostalCode, "PostalCode")
            Return False
        End If
        If Len(mstrPhoneNumber) > mcintPhoneNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.PhoneNumber, "PhoneNumber")
            Return False
        End If
        If Len(mstrPhoneNumber) < mcintPhoneNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.PhoneNumber, "PhoneNumber")
            Return False
        End If
        If Len(mstrFaxNumber) > mcintFaxNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.FaxNumber, "FaxNumber")
            Return False
        End If
        If Len(mstrFaxNumber) < mcintFaxNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.FaxNumber, "FaxNumber")
            Return False
        End If
        ' Only the length is checked here; the content of the SIN was judged earlier by
        ' mgrGXEmployees.CheckSIN in Validate.
        If Len(mstrSIN) > mcintSINMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.SIN, "SIN")
            Return False
        End If
        If Len(mstrSIN) < mcintSINMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.SIN, "SIN")
            Return False
        End If
        ' AndAlso skips the comparison for the empty-date sentinel. Any other date earlier than 1
        ' January 1900 fails.
        If ((mdtmSINExpiryDate <> glbConstants.cndtEmptyDate) AndAlso (mdtmSINExpiryDate < #1/1/1900#)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, clsGXEmployees.menmFields.SINExpiryDate, "SINExpiryDate")
            Return False
        End If
        ' There is no sentinel exemption here, so an unset date fails. Through Validate, the
        ' sentinel has already been rejected with ErPrBirthDate.
        If mdtmDateOfBirth < #1/1/1900# Then
            Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, clsGXEmployees.menmFields.DateOfBirth, "DateOfBirth")
            Return False
        End If
        If mdtmDateHired < #1/1/1900# Then
            Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, clsGXEmployees.menmFields.DateHired, "DateHired")
            Return False
        End If
        If ((mdtmDateTerminated <> glbConstants.cndtEmptyDate) AndAlso (mdtmDateTerminated < #1/1/1900#)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, clsGXEmployees.menmFields.DateTerminated, "DateTerminated")
            Return False
        End If
        ' TaxTable is looked up in the same Province static list, so it accepts the same codes as
        ' Province. ValidateDeductions later compares it with the literal "QC".
        If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrTaxTable)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXEmployees.menmFields.TaxTable, "TaxTable")
            Return False
        End If
        ' PayCycle, Status and RetainVacationPay must each exist in their own static list, with no
        ' exemption for empty strings.
        If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PayCycle, mstrPayCycle)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXEmployees.menmFields.PayCycle, "PayCycle")
            Return False
        End If
        If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.EmployeeStatus, mstrStatus)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXEmployees.menmFields.Status, "Status")
            Return False
        End If
        If Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.RetainVacation, mstrRetainVacationPay)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXEmployees.menmFields.RetainVacationPay, "RetainVacationPay")
            Return False
        End If
        ' The range is checked before the decimal count, so an amount that is too large is
        ' reported as NumericValueInvalid even if it also has too many decimals. The bounds are
        ' sent as Decimal.ToString text, which is formatted for the current culture.
        If ((mdecAccruedVacationPay < mcdecAccruedVacationPayMinValue) Or (mdecAccruedVacationPay > mcdecAccruedVacationPayMaxValue)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXEmployees.menmFields.AccruedVacationPay, "AccruedVacationPay",
                mcdecAccruedVacationPayMinValue.ToString, mcdecAccruedVacationPayMaxValue.ToString)
            Return False
        End If
        If Not (utlCmn.CheckDecimals(mdecAccruedVacationPay, 2)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, clsGXEmployees.menmFields.AccruedVacationPay, "AccruedVacationPay",
                 mcdecAccruedVacationPayMinValue.ToString, mcdecAccruedVacationPayMaxValue.ToString)
            Return False
        End If
        ' The account id is format-checked before any lookup, so a malformed id never reaches
        ' prvGXAccounts.
        If ((Len(mstrVacationPayExpenseAccountID) <> 0) And (Len(mstrVacationPayExpenseAccountID) <> 36)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXEmployees.menmFields.VacationPayExpenseAccountID, "VacationPayExpenseAccountID")
            Return False
        End If
        ' Only a non-empty id is looked up. GetVacationPayExpenseAccount returns Nothing just for
        ' an empty id, so Nothing here means prvGXAccounts.GetByKey found no account for the id.
        If mstrVacationPayExpenseAccountID <> String.Empty Then
            Dim objAccount As MELRAREN.clsGXAccounts = Me.GetVacationPayExpenseAccount()
            If objAccount Is Nothing Then
                Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, clsGXEmployees.menmFields.VacationPayExpenseAccountID, "VacationPayExpenseAccountID")
                Return False
            Else
                ' InStr searches for TypeCode inside the one-character string "E". A TypeCode of
                ' "E" gives 1 and passes, and "A" gives 0 and fails. A postable account with the
                ' right type is still required by the next check, which reports failure as
                ' AccountWrongClassCode.
                If InStr("E", objAccount.TypeCode) = 0 Then
                    Call glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, clsGXEmployees.menmFields.VacationPayExpenseAccountID, "VacationPayExpenseAccountID")
                    Return False
                End If
                If objAccount.IsPostable = False Then
                    Call glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, clsGXEmployees.menmFields.VacationPayExpenseAccountID, "VacationPayExpenseAccountID")
                    Return False
                End If
            End If
        End If
        If ((mdecAccruedAdvances < mcdecAccruedAdvancesMinValue) Or (mdecAccruedAdvances > mcdecAccruedAdvancesMaxValue)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXEmployees.menmFields.AccruedAdvances, "AccruedAdvances",
                mcdecAccruedAdvancesMinValue.ToString, mcdecAccruedAdvancesMaxValue.ToString)
            Return False
        End If
        If Not (utlCmn.CheckDecimals(mdecAccruedAdvances, 2)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, clsGXEmployees.menmFields.AccruedAdvances, "AccruedAdvances",
                mcdecAccruedAdvancesMinValue.ToString, mcdecAccruedAdvancesMaxValue.ToString)
            Return False
        End If
        If ((mdecTD1ClaimProvincial < mcdecTD1ClaimProvincialMinValue) Or (mdecTD1ClaimProvincial > mcdecTD1ClaimProvincialMaxValue)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXEmployees.menmFields.TD1ClaimProvincial, "TD1ClaimProvincial",
                mcdecTD1ClaimProvincialMinValue.ToString, mcdecTD1ClaimProvincialMaxValue.ToString)
            Return False
        End If
        If Not (utlCmn.CheckDecimals(mdecTD1ClaimProvincial, 2)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, clsGXEmployees.menmFields.TD1ClaimProvincial, "TD1ClaimProvincial",
                mcdecTD1ClaimProvincialMinValue.ToString, mcdecTD1ClaimProvincialMaxValue.ToString)
            Return False
        End If
        If ((mdecTD1ClaimFederal < mcdecTD1ClaimFederalMinValue) Or (mdecTD1ClaimFederal > mcdecTD1ClaimFederalMaxValue)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXEmployees.menmFields.TD1ClaimFederal, "TD1ClaimFederal",
                mcdecTD1ClaimFederalMinValue.ToString, mcdecTD1ClaimFederalMaxValue.ToString)
            Return False
        End If
        If Not (utlCmn.CheckDecimals(mdecTD1ClaimFederal, 2)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, clsGXEmployees.menmFields.TD1ClaimFederal, "TD1ClaimFederal",
                mcdecTD1ClaimFederalMinValue.ToString, mcdecTD1ClaimFederalMaxValue.ToString)
            Return False
        End If
        ' RL1BoxOSource, T4Box45 and T4Box29 are optional. An empty value passes, and any other
        ' value must exist in its static list.
        If ((mstrRL1BoxOSource <> String.Empty) AndAlso (Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.RL1BoxOSource, mstrRL1BoxOSource))) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXEmployees.menmFields.RL1BoxOSource, "RL1BoxOSource")
            Return False
        End If
        If Len(mstrRPPRegistrationNumber) > mcintRPPRegistrationNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.RPPRegistrationNumber, "RPPRegistrationNumber")
            Return False
        End If
        If Len(mstrRPPRegistrationNumber) < mcintRPPRegistrationNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.RPPRegistrationNumber, "RPPRegistrationNumber")
            Return False
        End If
        ' WCBRate gets a range check only, with no decimal-count check.
        If ((mdecWCBRate < mcdecWCBRateMinValue) Or (mdecWCBRate > mcdecWCBRateMaxValue)) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, clsGXEmployees.menmFields.WCBRate, "WCBRate", mcdecWCBRateMinValue.ToString,
                mcdecWCBRateMaxValue.ToString)
            Return False
        End If
        If Len(mstrJobTitle) > mcintJobTitleMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, clsGXEmployees.menmFields.JobTitle, "JobTitle")
            Return False
        End If
        If Len(mstrJobTitle) < mcintJobTitleMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, clsGXEmployees.menmFields.JobTitle, "JobTitle")
            Return False
        End If
        If ((mstrT4Box45 <> String.Empty) AndAlso (Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.T4Box45, mstrT4Box45))) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXEmployees.menmFields.T4Box45, "T4Box45")
            Return False
        End If
        If ((mstrT4Box29 <> String.Empty) AndAlso (Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.T4Box29, mstrT4Box29))) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXEmployees.menmFields.T4Box29, "T4Box29")
            Return False
        End If

        ' Any stored record with the same employee number but a different RowID is a conflict.
        ' When an existing record is edited, finding itself (same RowID) passes. A record whose
        ' RowID is still empty conflicts with any stored record that has that number and a
        ' non-empty RowID.
        objEmp = prvGXEmployees.GetByEmployeeNumber(mstrEmployeeNumber)
        If objEmp IsNot Nothing Then
            If objEmp.RowID <> mstrRowID Then
                Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, clsGXEmployees.menmFields.EmployeeNumber, "EmployeeNumber")
                Return False
            End If
        End If

        'Base object. No aditional rules needed.
        Return True

    End Function

    ''' <summary>
    ''' Called only from IsValidForDelete, after the accrual checks there. The record must exist by
    ''' EmployeeID, and any pay cheque counted for that EmployeeID blocks the delete. The message
    ''' argument is the table's description from mgrDbCommon, not a column name.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXEmployees.Exists(mstrEmployeeID) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
            Return False
        End If
        If prvGXPayCheques.CountByEmployeeID(mstrEmployeeID) > 0 Then
            Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXEmployees.menmFields.EmployeeID, _
                mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayCheques))
            Return False
        End If

        'Base object. No aditional rules needed.
        Return True

    End Function
#End Region ' End of Generated Code

#Region "Initialize from DB Row"

    ''' <summary>
    ''' An empty id returns Nothing without touching the data layer. Otherwise the result is
    ''' whatever prvGXAccounts.GetByKey returns, which IsValidForInsertUpdateGen treats as missing
    ''' when it is Nothing.
    ''' </summary>
    Public Overloads Function GetVacationPayExpenseAccount() As MELRAREN.clsGXAccounts
        If mstrVacationPayExpenseAccountID = String.Empty Then
            Return Nothing
        End If
        Return prvGXAccounts.GetByKey(mstrVacationPayExpenseAccountID)
    End Function


#End Region ' Initialize from DB Row


    ''' <summary>
    ''' List entries are keyed by EmployeeID, not by the RowID the interface also exposes;
    ''' AEToListItem uses the same key.
    ''' </summary>
    Public Function GetListKey() As String Implements GARDENIA.IAEPickerData.GetListKey
        Return mstrEmployeeID
    End Function


    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Every field is a String, Date, Decimal or Boolean, and
    ''' strings are immutable, so setting a property on the clone leaves the original unchanged.
    ''' </summary>
    Public Function Clone() As MELRAREN.clsGXEmployees
        Return CType(MemberwiseClone(), MELRAREN.clsGXEmployees)
    End Function

    ''' <summary>
    ''' The defaults below are set first and then every column field is overwritten from the
    ''' arguments. This bypasses the setters: strings are not trimmed, Nothing is not turned into an
    ''' empty string, and decimals are not rounded. A Nothing argument stays Nothing, and Len counts
    ''' it as 0 during validation.
    ''' </summary>
    Public Sub New(ByVal strEmployeeNumber As String, ByVal strTag As String, ByVal strFirstName As String, _
            ByVal strMiddleInitial As String, ByVal strLastName As String,
            ByVal strAddress1 As String, ByVal strAddress2 As String, ByVal strCity As String, _
            ByVal strProvince As String, ByVal strPostalCode As String, ByVal strPhoneNumber As String,
            ByVal strFaxNumber As String, ByVal strSIN As String, ByVal dtmSINExpiryDate As Date, ByVal dtmDateOfBirth As Date, _
            ByVal dtmDateHired As Date, ByVal dtmDateTerminated As Date, ByVal strTaxTable As String, _
            ByVal strPayCycle As String, ByVal strStatus As String, ByVal strRetainVacationPay As String, _
            ByVal decAccruedVacationPay As Decimal, ByVal strVacationPayExpenseAccountID As String, _
            ByVal blnVacationOnVacationPay As Boolean, ByVal decAccruedAdvances As Decimal, _
            ByVal decTD1ClaimProvincial As Decimal, ByVal decTD1ClaimFederal As Decimal, _
            ByVal strRL1BoxOSource As String, ByVal strRPPRegistrationNumber As String, ByVal decWCBRate As Decimal, _
            ByVal strJobTitle As String, ByVal strT4Box45 As String, ByVal strT4Box29 As String)

        ' Default values for not-null fields
        mstrRowID = String.Empty
        mstrEmployeeID = String.Empty
        mstrEmployeeNumber = String.Empty
        mstrTag = String.Empty
        mstrFirstName = String.Empty
        mstrMiddleInitial = String.Empty
        mstrLastName = String.Empty
        mstrAddress1 = String.Empty
        mstrAddress2 = String.Empty
        mstrCity = String.Empty
        mstrPostalCode = String.Empty
        mstrPhoneNumber = String.Empty
        mstrFaxNumber = String.Empty
        mstrSIN = String.Empty
        ' Nothing assigns the default Date value, which is earlier than 1 January 1900. A
        ' DateOfBirth or DateHired left this way fails the DateTooLow check in
        ' IsValidForInsertUpdateGen.
        mdtmSINExpiryDate = Nothing
        mdtmDateOfBirth = Nothing
        mdtmDateHired = Nothing
        mdtmDateTerminated = Nothing
        ' Do not set mstrTaxTable (default must be set by parent)
        ' Do not set mstrPayCycle (default must be set by parent)
        ' Do not set mstrStatus (default must be set by parent)
        ' Do not set mstrRetainVacationPay (default must be set by parent)
        mstrVacationPayExpenseAccountID = String.Empty
        ' Do not set mblnVacationOnVacationPay (default must be set by parent)
        ' Do not set mdecAccruedAdvances (default must be set by parent)
        ' Do not set mdecTD1ClaimProvincial (default must be set by parent)
        ' Do not set mdecTD1ClaimFederal (default must be set by parent)
        ' Do not set mstrRL1BoxOSource (default must be set by parent)
        mstrRPPRegistrationNumber = String.Empty
        ' Do not set mdecWCBRate (default must be set by parent)
        mstrJobTitle = String.Empty
        ' Do not set mstrT4Box45 (default must be set by parent)
        ' Do not set mstrT4Box29 (default must be set by parent)

        'Not Null columns
        'Nullable with non-default values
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
        mstrRL1BoxOSource = strRL1BoxOSource
        mstrRPPRegistrationNumber = strRPPRegistrationNumber
        mdecWCBRate = decWCBRate
        mstrJobTitle = strJobTitle
        mstrT4Box45 = strT4Box45
        mstrT4Box29 = strT4Box29

    End Sub ' New

    ''' <summary>
    ''' Sets the same defaults as the parameterised constructor. Fields named in the "Do not set"
    ''' notes, and mstrProvince, keep the language defaults until assigned: Nothing for strings, 0
    ''' for decimals and False for the Boolean. Values assigned afterwards through the properties
    ''' are trimmed and rounded.
    ''' </summary>
    Public Sub New()

        ' Default values for not-null fields
        mstrRowID = String.Empty
        mstrEmployeeID = String.Empty
        mstrEmployeeNumber = String.Empty
        mstrTag = String.Empty
        mstrFirstName = String.Empty
        mstrMiddleInitial = String.Empty
        mstrLastName = String.Empty
        mstrAddress1 = String.Empty
        mstrAddress2 = String.Empty
        mstrCity = String.Empty
        mstrPostalCode = String.Empty
        mstrPhoneNumber = String.Empty
        mstrFaxNumber = String.Empty
        mstrSIN = String.Empty
        mdtmSINExpiryDate = Nothing
        mdtmDateOfBirth = Nothing
        mdtmDateHired = Nothing
        mdtmDateTerminated = Nothing
        ' Do not set mstrTaxTable (default must be set by parent)
        ' Do not set mstrPayCycle (default must be set by parent)
        ' Do not set mstrStatus (default must be set by parent)
        ' Do not set mstrRetainVacationPay (default must be set by parent)
        mstrVacationPayExpenseAccountID = String.Empty
        ' Do not set mblnVacationOnVacationPay (default must be set by parent)
        ' Do not set mdecAccruedAdvances (default must be set by parent)
        ' Do not set mdecTD1ClaimProvincial (default must be set by parent)
        ' Do not set mdecTD1ClaimFederal (default must be set by parent)
        ' Do not set mstrRL1BoxOSource (default must be set by parent)
        mstrRPPRegistrationNumber = String.Empty
        ' Do not set mdecWCBRate (default must be set by parent)
        mstrJobTitle = String.Empty
        ' Do not set mstrT4Box45 (default must be set by parent)
        ' Do not set mstrT4Box29 (default must be set by parent)

    End Sub ' New

    Private mstrTempKey As String
    Public Property TempKey() As String
        Get
            Return mstrTempKey
        End Get
        Set(ByVal Value As String)
            mstrTempKey = Value
        End Set
    End Property

    ''' <summary>
    ''' Joins the two names with one space, so "Ann" and "Lee" give "Ann Lee". An empty first name
    ''' leaves a leading space.
    ''' </summary>
    Public Function GetFullName() As String
        Return FirstName + " " + LastName
    End Function

    ''' <summary>
    ''' The order used for the picker display: "Lee" and "Ann" give "Lee, Ann". This is the text
    ''' AEToListItem shows.
    ''' </summary>
    Public Function GetFullNamePicker() As String
        Return LastName + ", " + FirstName
    End Function

    ''' <summary>
    ''' Hands the "First Last" name and the address columns to utlCmn.FormatAddress, passing empty
    ''' strings for its last two arguments.
    ''' </summary>
    Public Function GetAddressLabelROE() As String
        Return utlCmn.FormatAddress(GetFullName, Address1, Address2, City, Province, PostalCode, "", "")
    End Function

    ''' <summary>
    ''' The rules run in order: Validate, then pay types, benefits and deductions, then
    ''' IsValidForInsertUpdateGen. The first failure wins. All three lists must be non-null, and the
    ''' pay type list must also be non-empty. IsValidForUpdate with lists delegates here, so inserts
    ''' and updates share exactly these rules.
    ''' </summary>
    Public Function IsValidForInsert(ByVal lstPayTypes As List(Of clsGXEmployeePayTypes), ByVal lstBenefits As List(Of clsGXEmployeeBenefits), _
        ByVal lstDeductions As List(Of clsGXEmployeeDeductions)) As Boolean

        If Not Validate() Then
            Return False
        End If

        'validate pay types
        If Not ValidatePayTypes(lstPayTypes) Then
            Return False
        End If

        'validate benefits
        If Not ValidateBenefits(lstBenefits) Then
            Return False
        End If

        'validate deductions
        If Not ValidateDeductions(lstDeductions) Then
            Return False
        End If

        ' General validations / checks
        If Not (IsValidForInsertUpdateGen()) Then
            ' Reads back the error just recorded by IsValidForInsertUpdateGen. Only a uniqueness
            ' clash on EmployeeNumber is replaced, with EmployeeNumberMustBeUnique and no field
            ' argument; every other error is passed through unchanged.
            If glbError.ErrorCode = utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord _
                    AndAlso glbError.ErrorField = clsGXEmployees.menmFields.EmployeeNumber Then
                Call glbError.SetError(utlMsgBase.Payroll.EmployeeNumberMustBeUnique)
            End If
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The picker's form of the insert check: with no pay type, benefit or deduction lists, the
    ''' record's own rules and the general column checks run, the same ones as IsValidForUpdate().
    ''' </summary>
    Public Function IsValidForInsert() As Boolean Implements GARDENIA.IAEPickerData.IsValidForInsert
        Return IsValidForUpdate()
    End Function


    ''' <summary>
    ''' The list-free form skips the pay type, benefit and deduction checks, including the
    ''' at-least-one pay type rule. It applies the same uniqueness message swap as the list-taking
    ''' insert.
    ''' </summary>
    Public Overloads Function IsValidForUpdate() As Boolean Implements GARDENIA.IAEPickerData.IsValidForUpdate

        If Not Validate() Then
            Return False
        End If

        ' General validations / checks
        If Not (IsValidForInsertUpdateGen()) Then
            If glbError.ErrorCode = utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord _
                    AndAlso glbError.ErrorField = clsGXEmployees.menmFields.EmployeeNumber Then
                Call glbError.SetError(utlMsgBase.Payroll.EmployeeNumberMustBeUnique)
            End If
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Delegates to the list-taking insert check, so an update must also carry at least one pay
    ''' type and no duplicates.
    ''' </summary>
    Public Overloads Function IsValidForUpdate(ByVal lstPayTypes As List(Of clsGXEmployeePayTypes), ByVal lstBenefits As List(Of clsGXEmployeeBenefits), ByVal lstDeductions As List(Of clsGXEmployeeDeductions)) As Boolean
        Return IsValidForInsert(lstPayTypes, lstBenefits, lstDeductions)
    End Function

    ''' <summary>
    ''' The two accrual checks by EmployeeID run before IsValidForDeleteGen, so a record with
    ''' accruals reports that reason before any existence or pay cheque failure. Each check raises
    ''' its own numeric error code.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean Implements GARDENIA.IAEPickerData.IsValidForDelete
        If prvGXEmployees.CountAccuredVacationByEmpNo(EmployeeID) Then
            Call glbError.SetError(1621605524)
            Return False
        End If
        If prvGXEmployees.CountAccuredAdvancesByEmpNo(EmployeeID) Then
            Call glbError.SetError(2116157730)
            Return False
        End If
        If Not IsValidForDeleteGen() Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Payroll business rules, checked before the column rules. An empty employee number, tag or
    ''' name, or an unset birth or hire date, is reported here with a payroll message rather than a
    ''' generic length or date error.
    ''' </summary>
    Private Function Validate() As Boolean

        'validate employee number
        If mstrEmployeeNumber = String.Empty Then
            Call glbError.SetError(utlMsgBase.Payroll.ErEmployeeNumberInvalid, clsGXEmployees.menmFields.EmployeeNumber)
            Return False
        End If
        'validate tag
        If mstrTag = String.Empty Then
            Call glbError.SetError(utlMsgBase.Payroll.ErDeductionInvalidTag, clsGXEmployees.menmFields.Tag)
            Return False
        End If
        'validate last name
        If mstrLastName = String.Empty Then
            Call glbError.SetError(utlMsgBase.Payroll.ErPrLastName, clsGXEmployees.menmFields.LastName)
            Return False
        End If
        'validate first name
        If mstrFirstName = String.Empty Then
            Call glbError.SetError(utlMsgBase.Payroll.ErPrFirstName, clsGXEmployees.menmFields.FirstName)
            Return False
        End If
        'validate SIN
        If Not mgrGXEmployees.CheckSIN(Me.SIN) Then
            Call glbError.SetError(utlMsgBase.Payroll.ErPrSin, clsGXEmployees.menmFields.SIN)
            Return False
        End If
        'validate Date of Birth
        If Me.DateOfBirth = glbConstants.cndtEmptyDate Then
            Call glbError.SetError(utlMsgBase.Payroll.ErPrBirthDate, clsGXEmployees.menmFields.DateOfBirth)
            Return False
        End If
        'validate Date Hired
        If Me.DateHired = glbConstants.cndtEmptyDate Then
            Call glbError.SetError(utlMsgBase.Payroll.ErPrHireDate, clsGXEmployees.menmFields.DateHired)
            Return False
        End If
        'if vacation pay is used, if retain vacation pay is not 0
        'validate that a vacation liability account is defined
        If mgrGXPayrollSettings.VacationPayUsed() = True And Me.RetainVacationPay <> "0" _
                And Me.VacationPayExpenseAccountID = "" Then
            Call glbError.SetError(utlMsgBase.Payroll.ErPrPayTypeExpAcctRequired, clsGXEmployees.menmFields.VacationPayExpenseAccountID)
            Return False
        End If
        'validate that date terminated is defined if status is terminated
        If Me.DateTerminated = glbConstants.cndtEmptyDate And Me.Status.ToString = "T" Then
            Call glbError.SetError(utlMsgBase.Common.ErGenDate, clsGXEmployees.menmFields.DateTerminated)
            Return False
        End If
        'validate that Date Terminated cannot be before Date Hired when Status = Terminated
        If Me.DateTerminated < Me.DateHired And Me.Status.ToString = "T" Then
            Call glbError.SetError(utlMsgBase.Payroll.ErPrEmployeeDateTerminated, clsGXEmployees.menmFields.DateTerminated)
            Return False
        End If
        'validate that Date Terminated cannot be entered when status is not terminated
        If Me.DateTerminated <> glbConstants.cndtEmptyDate And Me.Status.ToString <> "T" Then
            Call glbError.SetError(utlMsgBase.Payroll.ErPrEmpterm, clsGXEmployees.menmFields.DateTerminated)
            Return False
        End If
        ' The two code-specific checks run last among the business rules. Their messages therefore
        ' appear only after all earlier rules have passed.
        If CheckBox29() = False Then
            Return False
        End If

        'SEP108
        If CheckRL1BoxOSource() = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Fails on an empty list, which makes at least one pay type mandatory. Duplicates are found
    ''' with a Hashtable: ContainsKey is tested before Add, which would throw on a repeated key. IDs
    ''' A, B, A fail on the third entry.
    ''' </summary>
    Private Function ValidatePayTypes(ByVal lstPayTypes As List(Of clsGXEmployeePayTypes)) As Boolean
        Dim objPayTypes As clsGXEmployeePayTypes
        Dim objHTab As New Hashtable

        'check that there is atleast one pay type selected
        If lstPayTypes.Count = 0 Then
            Call glbError.SetError(utlMsgBase.Payroll.ErPrPayTypeRequired, clsGXEmployeePayTypes.menmFields.PayTypeID)
            Return False
        End If

        'check that there are no duplicated pay types
        For Each objPayTypes In lstPayTypes
            If objHTab.ContainsKey(objPayTypes.PayTypeID) Then
                ' The same numeric code is raised by the pay type, benefit and deduction duplicate
                ' checks; they are told apart only by the field identifier.
                Call glbError.SetError(-404650787, clsGXEmployeePayTypes.menmFields.PayTypeID)
                Return False
            End If
            objHTab.Add(objPayTypes.PayTypeID, objPayTypes.PayTypeID)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Unlike pay types, an empty benefit list passes; only repeated BenefitID values fail.
    ''' </summary>
    Private Function ValidateBenefits(ByVal lstBenefits As List(Of clsGXEmployeeBenefits)) As Boolean
        Dim objBenefits As clsGXEmployeeBenefits
        Dim objHTab As New Hashtable

        'check that there are no duplicated benefits
        For Each objBenefits In lstBenefits
            If objHTab.ContainsKey(objBenefits.BenefitID) Then
                Call glbError.SetError(-404650787, clsGXEmployeeBenefits.menmFields.BenefitID)
                Return False
            End If
            objHTab.Add(objBenefits.BenefitID, objBenefits.BenefitID)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Each deduction is first checked for duplicates and then looked up by DeductionID. A
    ''' deduction of type "G" is allowed only when TaxTable is "QC", so a "G" deduction with any
    ''' other tax table fails with EmployeePPIPInvalidDeduction.
    ''' </summary>
    Private Function ValidateDeductions(ByVal lstDeductions As List(Of clsGXEmployeeDeductions)) As Boolean
        Dim objDeductions As clsGXEmployeeDeductions
        Dim objHTab As New Hashtable

        'check that there are no duplicated deductions
        For Each objDeductions In lstDeductions
            If objHTab.ContainsKey(objDeductions.DeductionID) Then
                Call glbError.SetError(-404650787, clsGXEmployeeDeductions.menmFields.DeductionID)
                Return False
            End If
            objHTab.Add(objDeductions.DeductionID, objDeductions.DeductionID)
            'do not allow ACC's with post-tax deductions
            If prvGXDeductions.GetByKey(objDeductions.DeductionID).DeductionType = "G" And Me.TaxTable <> "QC" Then
                Call glbError.SetError(utlMsgBase.Payroll.EmployeePPIPInvalidDeduction, clsGXEmployeeDeductions.menmFields.DeductionID)
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Acts only when T4Box29 is "17", and then requires that code to exist in the T4Box29 static
    ''' list. When "17" is missing from the list, ErPrBox29 is reported here before
    ''' IsValidForInsertUpdateGen could report NotWithinEnumLimits. Other values pass here and are
    ''' checked there.
    ''' </summary>
    Private Function CheckBox29() As Boolean
        If Me.T4Box29 = "17" Then
            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.T4Box29, Me.T4Box29) Then
                Call glbError.SetError(utlMsgBase.Payroll.ErPrBox29, clsGXEmployees.menmFields.T4Box29)
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Same pattern as CheckBox29, for the code "RZ" against the RL1BoxOSource list.
    ''' ErPrRL1BoxOSource is reported before the generic list check in IsValidForInsertUpdateGen.
    ''' </summary>
    Private Function CheckRL1BoxOSource() As Boolean
        'SEP108
        If Me.RL1BoxOSource = "RZ" Then
            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.RL1BoxOSource, Me.RL1BoxOSource) Then
                Call glbError.SetError(utlMsgBase.Payroll.ErPrRL1BoxOSource, clsGXEmployees.menmFields.RL1BoxOSource)
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds the picker entry with EmployeeID as the key, matching GetListKey, and the "Last,
    ''' First" text from GetFullNamePicker.
    ''' </summary>
    Public Function AEToListItem() As AEListItemString Implements IAEPickerData.AEToListItem
        Return New AEListItemString(Me.EmployeeID, Me.GetFullNamePicker)
    End Function
End Class
