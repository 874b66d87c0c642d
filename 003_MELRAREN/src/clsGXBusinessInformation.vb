' Holds one business profile record (contact and address details, sales tax names, rates and
' registration numbers, and a link to the current fiscal year) and checks it before it is written
' or deleted. Property setters normalize input as it arrives, while IsValidForInsert runs
' UserCheck and then IsValidForInsertUpdateGen, which stops at the first failing field and records
' the reason through glbError.SetError with a menmFields code. Code lists are looked up in
' mgrGXStatic, the fiscal year in prvGXFiscalYears and the stored record in
' prvGXBusinessInformation. UserCheck can rewrite the tax rates as a side effect, so validation
' belongs before the object is saved. The remaining helpers build address blocks through utlCmn
' and derive tax figures from the stored rates.
Option Strict On
Option Explicit On

Imports MELRAREN.clsGXBusinessInformation.menmFields
Imports System.Runtime.InteropServices

''' <summary>
''' State lives in the Protected m-prefixed fields. Only the public properties trim and round, so
''' any code that writes the fields directly, as the parameterized constructor does, skips that
''' normalization.
''' </summary>
Friend Class clsGXBusinessInformation
    Protected mstrRowID As String = String.Empty
    Protected mstrBusinessInformationID As String = String.Empty
    Protected mstrFirstName As String = String.Empty
    Protected mstrLastName As String = String.Empty
    Protected mstrCompanyName As String = String.Empty
    Protected mstrAddress1 As String = String.Empty
    Protected mstrAddress2 As String = String.Empty
    Protected mstrCity As String = String.Empty
    ''' <summary>
    ''' Unlike most string fields, this one has no initializer and stays Nothing until a property or
    ''' the constructor assigns it. Validation checks it against the Province list in mgrGXStatic.
    ''' </summary>
    Protected mstrProvince As String
    Protected mstrPostalCode As String = String.Empty
    Protected mstrPhoneNumber As String = String.Empty
    Protected mstrCellPhoneNumber As String = String.Empty
    Protected mstrFaxNumber As String = String.Empty
    Protected mstrEMail As String = String.Empty
    ''' <summary>
    ''' Also starts as Nothing. Validation checks it against the BusinessType list in mgrGXStatic.
    ''' </summary>
    Protected mstrTypeOfBusiness As String
    Protected mstrQuebecEnterpriseNumber As String = String.Empty
    Protected mstrGSTName As String = String.Empty
    Protected mstrPSTName As String = String.Empty
    ''' <summary>
    ''' Both rates are held as fractions in the 0 to 1 range that validation enforces. The property
    ''' setters round them to five decimal places.
    ''' </summary>
    Protected mdecGSTRate As Decimal
    Protected mdecPSTRate As Decimal
    Protected mstrGSTRegistrationNumber As String = String.Empty
    Protected mstrPSTRegistrationNumber As String = String.Empty
    ''' <summary>
    ''' PSTBasis and PSTDetail also start as Nothing. Each must match an mgrGXStatic code list, and
    ''' PSTBasis also chooses the formula in AdjustedPSTRate.
    ''' </summary>
    Protected mstrPSTBasis As String
    Protected mstrPSTDetail As String
    ''' <summary>
    ''' Must be empty or 36 characters long. It is also required to be non-empty and to resolve to a
    ''' record through prvGXFiscalYears before the object passes validation.
    ''' </summary>
    Protected mstrCurrentFiscalYearID As String = String.Empty
    ''' <summary>
    ''' Nothing for a Date is Date.MinValue (1/1/0001), which is below the 1900 floor in validation,
    ''' so an object whose date was never set fails with DateTooLow.
    ''' </summary>
    Protected mdtmStartupDate As Date = Nothing      'mandatory
    Protected mstrWebAddress As String = String.Empty

    ''' <summary>
    ''' These length bounds are read by IsValidForInsertUpdateGen. A minimum of 0 lets the field be
    ''' empty, and a minimum of 1 (CompanyName, GSTName, PSTName) makes an empty string fail.
    ''' Lengths are measured on the stored value, which the setters have already trimmed.
    ''' </summary>
    Friend Const mcintFirstNameMinLength As Integer = 0
    Friend Const mcintFirstNameMaxLength As Integer = 30
    Friend Const mcintLastNameMinLength As Integer = 0
    Friend Const mcintLastNameMaxLength As Integer = 30
    Friend Const mcintCompanyNameMinLength As Integer = 1
    Friend Const mcintCompanyNameMaxLength As Integer = 60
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
    Friend Const mcintCellPhoneNumberMinLength As Integer = 0
    Friend Const mcintCellPhoneNumberMaxLength As Integer = 10
    Friend Const mcintFaxNumberMinLength As Integer = 0
    Friend Const mcintFaxNumberMaxLength As Integer = 10
    Friend Const mcintEMailMinLength As Integer = 0
    Friend Const mcintEMailMaxLength As Integer = 255
    Friend Const mcintQuebecEnterpriseNumberMinLength As Integer = 0
    Friend Const mcintQuebecEnterpriseNumberMaxLength As Integer = 10
    Friend Const mcintGSTNameMinLength As Integer = 1
    Friend Const mcintGSTNameMaxLength As Integer = 4
    Friend Const mcintPSTNameMinLength As Integer = 1
    Friend Const mcintPSTNameMaxLength As Integer = 4
    Friend Const mcintGSTRegistrationNumberMinLength As Integer = 0
    Friend Const mcintGSTRegistrationNumberMaxLength As Integer = 16
    Friend Const mcintPSTRegistrationNumberMinLength As Integer = 0
    Friend Const mcintPSTRegistrationNumberMaxLength As Integer = 16
    Friend Const mcintWebAddressMinLength As Integer = 0
    Friend Const mcintWebAddressMaxLength As Integer = 100

    ''' <summary>
    ''' Both bounds are inclusive, so 0 and 1 pass while 1.00001 fails. They are passed as text to
    ''' the NumericValueInvalid error.
    ''' </summary>
    Friend Const mcdecGSTRateMinValue As Decimal = 0D
    Friend Const mcdecGSTRateMaxValue As Decimal = 1D
    Friend Const mcdecPSTRateMinValue As Decimal = 0D
    Friend Const mcdecPSTRateMaxValue As Decimal = 1D

    ''' <summary>
    ''' Each member is passed as an Integer field code to glbError.SetError, so the recorded error
    ''' identifies the failing field. The values run consecutively from 135 to 161 in declaration
    ''' order.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 135
        BusinessInformationID = 136
        FirstName = 137
        LastName = 138
        CompanyName = 139
        Address1 = 140
        Address2 = 141
        City = 142
        Province = 143
        PostalCode = 144
        PhoneNumber = 145
        CellPhoneNumber = 146
        FaxNumber = 147
        EMail = 148
        TypeOfBusiness = 149
        QuebecEnterpriseNumber = 150
        GSTName = 151
        PSTName = 152
        GSTRate = 153
        PSTRate = 154
        GSTRegistrationNumber = 155
        PSTRegistrationNumber = 156
        PSTBasis = 157
        PSTDetail = 158
        CurrentFiscalYearID = 159
        StartupDate = 160
        WebAddress = 161
    End Enum

    ''' <summary>
    ''' Every string property follows this setter pattern: Nothing becomes an empty string and
    ''' anything else is trimmed. A value set through a property is therefore never Nothing and
    ''' never has leading or trailing spaces.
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
    ''' This ID is also returned by GetListKey and is the key used by the delete existence check.
    ''' </summary>
    Public Property BusinessInformationID() As String
        Get
            Return mstrBusinessInformationID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrBusinessInformationID = String.Empty
            Else
                mstrBusinessInformationID = Value.Trim
            End If

        End Set
    End Property
    Public Property FirstName() As String
        Get
            Return mstrFirstName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrFirstName = String.Empty
            Else
                mstrFirstName = Value.Trim
            End If

        End Set
    End Property
    Public Property LastName() As String
        Get
            Return mstrLastName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrLastName = String.Empty
            Else
                mstrLastName = Value.Trim
            End If

        End Set
    End Property
    Public Property CompanyName() As String
        Get
            Return mstrCompanyName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCompanyName = String.Empty
            Else
                mstrCompanyName = Value.Trim
            End If

        End Set
    End Property
    Public Property Address1() As String
        Get
            Return mstrAddress1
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
            Return mstrAddress2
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
            Return mstrCity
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
    ''' The getter can return Nothing if neither the setter nor the constructor assigned the field,
    ''' because the field has no initializer.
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
            Return mstrPostalCode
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
            Return mstrPhoneNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPhoneNumber = String.Empty
            Else
                mstrPhoneNumber = Value.Trim
            End If

        End Set
    End Property
    Public Property CellPhoneNumber() As String
        Get
            Return mstrCellPhoneNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCellPhoneNumber = String.Empty
            Else
                mstrCellPhoneNumber = Value.Trim
            End If

        End Set
    End Property
    Public Property FaxNumber() As String
        Get
            Return mstrFaxNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrFaxNumber = String.Empty
            Else
                mstrFaxNumber = Value.Trim
            End If

        End Set
    End Property
    Public Property EMail() As String
        Get
            Return mstrEMail
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrEMail = String.Empty
            Else
                mstrEMail = Value.Trim
            End If

        End Set
    End Property
    Public Property TypeOfBusiness() As String
        Get
            Return mstrTypeOfBusiness
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTypeOfBusiness = String.Empty
            Else
                mstrTypeOfBusiness = Value.Trim
            End If

        End Set
    End Property
    Public Property QuebecEnterpriseNumber() As String
        Get
            Return mstrQuebecEnterpriseNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrQuebecEnterpriseNumber = String.Empty
            Else
                mstrQuebecEnterpriseNumber = Value.Trim
            End If

        End Set
    End Property
    Public Property GSTName() As String
        Get
            Return mstrGSTName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrGSTName = String.Empty
            Else
                mstrGSTName = Value.Trim
            End If

        End Set
    End Property
    Public Property PSTName() As String
        Get
            Return mstrPSTName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPSTName = String.Empty
            Else
                mstrPSTName = Value.Trim
            End If

        End Set
    End Property
    ''' <summary>
    ''' Math.Round on a Decimal rounds half to even by default. For example, 0.123455 becomes
    ''' 0.12346 and 0.123445 becomes 0.12344. UserCheck writes its rescaled rates back through this
    ''' setter, so they are rounded too.
    ''' </summary>
    Public Property GSTRate() As Decimal
        Get
            Return mdecGSTRate
        End Get
        Set(ByVal Value As Decimal)
            mdecGSTRate = Math.Round(Value, 5)


        End Set
    End Property
    ''' <summary>
    ''' PSTRate is rounded the same way. It is the rate tested by IsHSTOnly and compounded by
    ''' AdjustedPSTRate.
    ''' </summary>
    Public Property PSTRate() As Decimal
        Get
            Return mdecPSTRate
        End Get
        Set(ByVal Value As Decimal)
            mdecPSTRate = Math.Round(Value, 5)


        End Set
    End Property
    Public Property GSTRegistrationNumber() As String
        Get
            Return mstrGSTRegistrationNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrGSTRegistrationNumber = String.Empty
            Else
                mstrGSTRegistrationNumber = Value.Trim
            End If

        End Set
    End Property
    Public Property PSTRegistrationNumber() As String
        Get
            Return mstrPSTRegistrationNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPSTRegistrationNumber = String.Empty
            Else
                mstrPSTRegistrationNumber = Value.Trim
            End If

        End Set
    End Property
    Public Property PSTBasis() As String
        Get
            Return mstrPSTBasis
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPSTBasis = String.Empty
            Else
                mstrPSTBasis = Value.Trim
            End If

        End Set
    End Property
    Public Property PSTDetail() As String
        Get
            Return mstrPSTDetail
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPSTDetail = String.Empty
            Else
                mstrPSTDetail = Value.Trim
            End If

        End Set
    End Property
    Public Property CurrentFiscalYearID() As String
        Get
            Return mstrCurrentFiscalYearID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCurrentFiscalYearID = String.Empty
            Else
                mstrCurrentFiscalYearID = Value.Trim
            End If

        End Set
    End Property
    ''' <summary>
    ''' The date is stored exactly as given, with no rounding or removal of the time part.
    ''' </summary>
    Public Property StartupDate() As Date
        Get
            Return mdtmStartupDate
        End Get
        Set(ByVal Value As Date)
            mdtmStartupDate = Value


        End Set
    End Property
    Public Property WebAddress() As String
        Get
            Return mstrWebAddress
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrWebAddress = String.Empty
            Else
                mstrWebAddress = Value.Trim
            End If

        End Set
    End Property

    ''' <summary>
    ''' A single If/ElseIf chain that returns False at the first failing field, after recording one
    ''' error. It returns True only when every check passes. The order of the branches therefore
    ''' decides which error is reported when several fields are bad, and reordering them changes
    ''' what the user sees. The checks read the fields directly, not the properties.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean


        ' Key fields are accepted when empty or exactly 36 characters long, which is the length of
        ' a hyphenated GUID string. Only the length is tested, not the characters, so an empty
        ' RowID on a new record passes.
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, _
            CInt(menmFields.RowID), "RowID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf (Len(mstrBusinessInformationID) <> 0) And (Len(mstrBusinessInformationID) <> 36) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, _
            CInt(menmFields.BusinessInformationID), "BusinessInformationID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrFirstName) > mcintFirstNameMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.FirstName), "FirstName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrFirstName) < mcintFirstNameMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.FirstName), "FirstName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrLastName) > mcintLastNameMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.LastName), "LastName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrLastName) < mcintLastNameMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.LastName), "LastName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrCompanyName) > mcintCompanyNameMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.CompanyName), "CompanyName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrCompanyName) < mcintCompanyNameMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.CompanyName), "CompanyName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrAddress1) > mcintAddress1MaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.Address1), "Address1", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrAddress1) < mcintAddress1MinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.Address1), "Address1", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrAddress2) > mcintAddress2MaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.Address2), "Address2", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrAddress2) < mcintAddress2MinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.Address2), "Address2", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrCity) > mcintCityMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.City), "City", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrCity) < mcintCityMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.City), "City", "", "")
            IsValidForInsertUpdateGen = False

        ElseIf mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, _
        Me.mstrProvince) = False Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, _
                                            CInt(menmFields.Province), "Province", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrPostalCode) > mcintPostalCodeMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.PostalCode), "PostalCode", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrPostalCode) < mcintPostalCodeMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.PostalCode), "PostalCode", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrPhoneNumber) > mcintPhoneNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.PhoneNumber), "PhoneNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrPhoneNumber) < mcintPhoneNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.PhoneNumber), "PhoneNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrCellPhoneNumber) > mcintCellPhoneNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.CellPhoneNumber), "CellPhoneNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrCellPhoneNumber) < mcintCellPhoneNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.CellPhoneNumber), "CellPhoneNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrFaxNumber) > mcintFaxNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.FaxNumber), "FaxNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrFaxNumber) < mcintFaxNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.FaxNumber), "FaxNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrEMail) > mcintEMailMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.EMail), "EMail", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrEMail) < mcintEMailMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.EMail), "EMail", "", "")
            IsValidForInsertUpdateGen = False

        ElseIf mgrGXStatic.StExists(mgrGXStatic.genmSStatic.BusinessType, _
        Me.mstrTypeOfBusiness) = False Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, _
                                            CInt(menmFields.TypeOfBusiness), "TypeOfBusiness", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrQuebecEnterpriseNumber) > mcintQuebecEnterpriseNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.QuebecEnterpriseNumber), "QuebecEnterpriseNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrQuebecEnterpriseNumber) < mcintQuebecEnterpriseNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.QuebecEnterpriseNumber), "QuebecEnterpriseNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrGSTName) > mcintGSTNameMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.GSTName), "GSTName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrGSTName) < mcintGSTNameMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.GSTName), "GSTName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrPSTName) > mcintPSTNameMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.PSTName), "PSTName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrPSTName) < mcintPSTNameMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.PSTName), "PSTName", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf mdecGSTRate < mcdecGSTRateMinValue Or _
        mdecGSTRate > mcdecGSTRateMaxValue Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, _
                            CInt(menmFields.GSTRate), _
                            "GSTRate", _
                            mcdecGSTRateMinValue.ToString, _
                            mcdecGSTRateMaxValue.ToString)
            IsValidForInsertUpdateGen = False
        ElseIf mdecPSTRate < mcdecPSTRateMinValue Or _
        mdecPSTRate > mcdecPSTRateMaxValue Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, _
                            CInt(menmFields.PSTRate), _
                            "PSTRate", _
                            mcdecPSTRateMinValue.ToString, _
                            mcdecPSTRateMaxValue.ToString)
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrGSTRegistrationNumber) > mcintGSTRegistrationNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.GSTRegistrationNumber), "GSTRegistrationNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrGSTRegistrationNumber) < mcintGSTRegistrationNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.GSTRegistrationNumber), "GSTRegistrationNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrPSTRegistrationNumber) > mcintPSTRegistrationNumberMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.PSTRegistrationNumber), "PSTRegistrationNumber", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrPSTRegistrationNumber) < mcintPSTRegistrationNumberMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.PSTRegistrationNumber), "PSTRegistrationNumber", "", "")
            IsValidForInsertUpdateGen = False

        ElseIf mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PSTBasis, _
        Me.mstrPSTBasis) = False Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, _
                                            CInt(menmFields.PSTBasis), "PSTBasis", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PSTDetail, _
        Me.mstrPSTDetail) = False Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, _
                                            CInt(menmFields.PSTDetail), "PSTDetail", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf (Len(mstrCurrentFiscalYearID) <> 0) And (Len(mstrCurrentFiscalYearID) <> 36) Then
            Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, _
            CInt(menmFields.CurrentFiscalYearID), "CurrentFiscalYearID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf mstrCurrentFiscalYearID = String.Empty Then
            Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, _
            CInt(menmFields.CurrentFiscalYearID), "CurrentFiscalYearID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Me.GetCurrentFiscalYear Is Nothing Then
            Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, _
                                            CInt(menmFields.CurrentFiscalYearID), "CurrentFiscalYearID", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf mdtmStartupDate < #1/1/1900# Then
            Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, _
                                           CInt(menmFields.StartupDate), _
                                           "StartupDate", _
                                           "", _
                                           "")
            IsValidForInsertUpdateGen = False

        ElseIf Len(mstrWebAddress) > mcintWebAddressMaxLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, _
                            CInt(menmFields.WebAddress), "WebAddress", "", "")
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrWebAddress) < mcintWebAddressMinLength Then
            Call glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, _
                            CInt(menmFields.WebAddress), "WebAddress", "", "")
            IsValidForInsertUpdateGen = False
        Else
            IsValidForInsertUpdateGen = True
        End If
    End Function
    ''' <summary>
    ''' Reached through IsValidForDelete. It succeeds only when prvGXBusinessInformation reports a
    ''' stored record for the current BusinessInformationID, so an object with an empty or unsaved
    ''' ID fails with RecordToDeleteDoesNotExist.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean


        'no references
        If prvGXBusinessInformation.Exists(mstrBusinessInformationID) = False Then
            Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            IsValidForDeleteGen = False
        Else
            IsValidForDeleteGen = True
        End If
    End Function

    ''' <summary>
    ''' For an empty ID it returns Nothing without calling the provider. Otherwise the result of
    ''' prvGXFiscalYears.GetByKey is returned as is, and validation treats Nothing as a missing
    ''' record.
    ''' </summary>
    Public Function GetCurrentFiscalYear() As clsGXFiscalYears
        If mstrCurrentFiscalYearID = String.Empty Then
            GetCurrentFiscalYear = Nothing
        Else
            GetCurrentFiscalYear = _
                prvGXFiscalYears.GetByKey(mstrCurrentFiscalYearID)
        End If
    End Function
    ''' <summary>
    ''' Lists are keyed by BusinessInformationID, not by RowID.
    ''' </summary>
    Public Function GetListKey() As String
        GetListKey = mstrBusinessInformationID
    End Function
    ''' <summary>
    ''' MemberwiseClone copies every field. All fields are String, Decimal or Date, and the setters
    ''' replace field values rather than changing them in place, so edits made to the copy through
    ''' its properties do not show on the original.
    ''' </summary>
    Public Function Clone() As clsGXBusinessInformation
        Clone = CType(Me.MemberwiseClone, clsGXBusinessInformation)
    End Function

    ''' <summary>
    ''' The constructor writes the fields directly and bypasses the setters. Values are not trimmed,
    ''' Nothing is not turned into an empty string, and rates are not rounded. RowID and
    ''' BusinessInformationID stay empty. A company name of " ABC " therefore keeps its spaces, and
    ''' both spaces count toward the 60-character limit.
    ''' </summary>
    Public Sub New(ByVal strFirstName As String, _
            ByVal strLastName As String, _
            ByVal strCompanyName As String, _
            ByVal strAddress1 As String, _
            ByVal strAddress2 As String, _
            ByVal strCity As String, _
            ByVal strProvince As String, _
            ByVal strPostalCode As String, _
            ByVal strPhoneNumber As String, _
            ByVal strCellPhoneNumber As String, _
            ByVal strFaxNumber As String, _
            ByVal strEMail As String, _
            ByVal strTypeOfBusiness As String, _
            ByVal strQuebecEnterpriseNumber As String, _
            ByVal strGSTName As String, _
            ByVal strPSTName As String, _
            ByVal decGSTRate As Decimal, _
            ByVal decPSTRate As Decimal, _
            ByVal strGSTRegistrationNumber As String, _
            ByVal strPSTRegistrationNumber As String, _
            ByVal strPSTBasis As String, _
            ByVal strPSTDetail As String, _
            ByVal strCurrentFiscalYearID As String, _
            ByVal dtmStartupDate As Date, _
            ByVal strWebAddress As String)

        mstrFirstName = strFirstName
        mstrLastName = strLastName
        mstrCompanyName = strCompanyName
        mstrAddress1 = strAddress1
        mstrAddress2 = strAddress2
        mstrCity = strCity
        mstrProvince = strProvince
        mstrPostalCode = strPostalCode
        mstrPhoneNumber = strPhoneNumber
        mstrCellPhoneNumber = strCellPhoneNumber
        mstrFaxNumber = strFaxNumber
        mstrEMail = strEMail
        mstrTypeOfBusiness = strTypeOfBusiness
        mstrQuebecEnterpriseNumber = strQuebecEnterpriseNumber
        mstrGSTName = strGSTName
        mstrPSTName = strPSTName
        mdecGSTRate = decGSTRate
        mdecPSTRate = decPSTRate
        mstrGSTRegistrationNumber = strGSTRegistrationNumber
        mstrPSTRegistrationNumber = strPSTRegistrationNumber
        mstrPSTBasis = strPSTBasis
        mstrPSTDetail = strPSTDetail
        mstrCurrentFiscalYearID = strCurrentFiscalYearID
        mdtmStartupDate = dtmStartupDate
        mstrWebAddress = strWebAddress


    End Sub
    ''' <summary>
    ''' A fresh instance has empty strings, Nothing in the four code fields, zero rates and
    ''' Date.MinValue. It fails validation until CompanyName, GSTName, PSTName, the code fields, the
    ''' fiscal year and the start date are supplied.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Builds the full company block with postal code, phone and fax. It passes the same arguments
    ''' as AddressLabelChequeDesigner, so the two return the same text.
    ''' </summary>
    Public ReadOnly Property LetterHead() As String
        Get
            Return utlCmn.FormatAddress(Me.CompanyName, Me.Address1, Me.Address2, Me.City, Me.Province, Me.PostalCode, Me.PhoneNumber, Me.FaxNumber)
        End Get
    End Property

    ''' <summary>
    ''' Passes empty strings for postal code, phone and fax, so FormatAddress receives only the
    ''' name, street lines, city and province.
    ''' </summary>
    Public Function AddressLabelROE() As String
        Return utlCmn.FormatAddress(Me.CompanyName, Me.Address1, Me.Address2, Me.City, Me.Province, "", "", "")

    End Function
    ''' <summary>
    ''' Uses the separate remit formatter, which takes the postal code but no phone or fax number.
    ''' </summary>
    Public Function AddressLabelRemit() As String
        Return utlCmn.FormatAddressRemit(Me.CompanyName, Me.Address1, Me.Address2, Me.City, Me.Province, Me.PostalCode)
    End Function

    Public Function AddressLabelChequeDesigner() As String
        Return utlCmn.FormatAddress(Me.CompanyName, Me.Address1, Me.Address2, Me.City, Me.Province, Me.PostalCode, Me.PhoneNumber, Me.FaxNumber)
    End Function


    ''' <summary>
    ''' Returns True whenever PSTRate is exactly zero, whatever GSTRate holds. For example, GST 0.05
    ''' with PST 0 gives True.
    ''' </summary>
    Public Function IsHSTOnly() As Boolean
        Return (Me.PSTRate = 0)
    End Function

    ''' <summary>
    ''' When PSTBasis is exactly "A", the stored rate is returned unchanged. Any other value,
    ''' including an empty string, compounds PST on GST as PST × (1 + GST). For example, PST 0.08
    ''' and GST 0.05 give 0.08 + 0.004 = 0.084.
    ''' </summary>
    Public Function AdjustedPSTRate() As Decimal
        If PSTBasis = "A" Then
            Return Me.PSTRate
        Else
            Return Me.PSTRate + (Me.PSTRate * Me.GSTRate)
        End If
    End Function


    ''' <summary>
    ''' UserCheck runs first. It reports an empty company name and out-of-range rates with business
    ''' messages, and it may rewrite GSTRate and PSTRate. The generic field checks then run on the
    ''' possibly adjusted rates. Each step returns at its first failure.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If UserCheck(False) = False Then Return False

        If IsValidForInsertUpdateGen() = False Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Updates are held to exactly the same rules as inserts, including the rate rewriting in
    ''' UserCheck.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean
        Return IsValidForInsert()
    End Function
    ''' <summary>
    ''' Deletion only requires that the record exists in storage.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean
        If IsValidForDeleteGen() = False Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Business-level checks that run before the generic ones. Each check returns False at its
    ''' first failure after recording an error through glbError.SetError.
    ''' </summary>
    Private Function UserCheck(Optional ByVal bNewDatabase As Boolean = False) As Boolean

        If Me.CompanyName = String.Empty Then
            Call glbError.SetError(utlMsgBase.Business.ErBuConame, CInt(menmFields.CompanyName), "", "", "")
            Return False
        End If
        ' A rate strictly between 0 and 0.01 is multiplied by 100, so 0.005 becomes 0.5. A rate of
        ' 0, or of 0.01 and above, is left as it is. The write goes through the property, so the
        ' result is rounded to five decimals, and it stays on the object even if a later check
        ' fails.
        If (Me.GSTRate * 100 > 0) And (Me.GSTRate * 100 < 1) Then
            Me.GSTRate = Me.GSTRate * 100
        End If
        ' The rate times 100 falls outside 0 to 100 exactly when the rate falls outside 0 to 1,
        ' the same range the generic check uses. For example, 1.5 gives 150, which fails here with
        ' the business message.
        If Me.GSTRate * 100 < 0 Or Me.GSTRate * 100 > 100 Then
            Call glbError.SetError(utlMsgBase.Business.ErBuGSTRateInvalid, _
                                    CInt(menmFields.GSTRate), _
                                    "", _
                                    "", _
                                    "")
            Return False
        End If
        ' The same rescaling rule is applied to PSTRate. It only runs after GSTRate has passed, so
        ' a GST failure leaves PSTRate untouched.
        If (Me.PSTRate * 100 > 0) And (Me.PSTRate * 100 < 1) Then
            Me.PSTRate = Me.PSTRate * 100
        End If
        ' PST failures are reported with their own business message. Passing this check means
        ' PSTRate is within 0 to 1 before IsValidForInsertUpdateGen runs.
        If (Me.PSTRate * 100 < 0) Or (Me.PSTRate * 100 > 100) Then
            Call glbError.SetError(utlMsgBase.Business.ErBuPSTRateInvalid, _
                                    CInt(menmFields.PSTRate), _
                                    "", _
                                    "", _
                                    "")
            Return False
        End If

        Return True

    End Function

End Class
