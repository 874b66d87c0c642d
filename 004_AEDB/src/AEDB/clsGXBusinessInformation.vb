' Holds one business-information record in memory: contact and address text, tax names, rates and
' registration numbers, tax basis and detail codes, a current fiscal year key and a startup date.
' Property setters normalise input as it arrives, and IsValidForInsert, IsValidForUpdate and
' IsValidForDelete decide whether the record may be written. On the first rule that fails, they
' record one error through glbError.SetError and return False. Insert and update validation run
' UserCheck before the field-by-field IsValidForInsertUpdateGen, and UserCheck can rescale the
' rates, so that order matters. The remaining members derive address text, an adjusted PST rate,
' the fiscal year record and a shallow copy from the stored fields.
Imports AEDB

Namespace AEDB

'************************************************************************************
'Class Name:	clsGXBusinessInformation
'
'Overview:
'---------
'This class represents a 'business information'.
'
'Notes:
'------
'The following interdependencies should be noted:
'    - For a description of the 'business information' field, refer to the
'      class module 'prvGXBusinessInformation'.
'************************************************************************************
Friend Class clsGXBusinessInformation


   'local variable(s) to hold property value(s)
   Protected mstrRowID As String 'local copy
   ''' <summary>
   ''' Key of the record: GetListKey returns it, IsValidForDeleteGen looks it up with
   ''' prvGXBusinessInformation.Exists, and IsValidForInsertUpdateGen accepts it only when it is
   ''' empty or exactly 36 characters long.
   ''' </summary>
   Protected mstrBusinessInformationID As String 'local copy
   Protected mstrFirstName As String 'local copy
   Protected mstrLastName As String 'local copy
   Protected mstrCompanyName As String 'local copy
   Protected mstrAddress1 As String 'local copy
   Protected mstrAddress2 As String 'local copy
   Protected mstrCity As String 'local copy
   ''' <summary>
   ''' Province, TypeOfBusiness, PSTBasis and PSTDetail have no length constants;
   ''' IsValidForInsertUpdateGen checks each of them with mgrGXStatic.StExists against its own
   ''' genmSStatic list instead.
   ''' </summary>
   Protected mstrProvince As String 'local copy
   Protected mstrPostalCode As String 'local copy
   Protected mstrPhoneNumberDay As String 'local copy
   Protected mstrPhoneNumberEvening As String 'local copy
   Protected mstrFaxNumber As String 'local copy
   Protected mstrEMail As String 'local copy
   Protected mstrTypeOfBusiness As String 'local copy
   Protected mstrQuebecEnterpriseNumber As String 'local copy
   Protected mstrGSTName As String 'local copy
   Protected mstrPSTName As String 'local copy
   ''' <summary>
   ''' Rates are held as decimal fractions between 0 and 1, as the mcdec range constants and
   ''' UserCheck require, and the property setters keep them rounded to five decimal places.
   ''' </summary>
   Protected mdecGSTRate As Decimal 'local copy
   Protected mdecPSTRate As Decimal 'local copy
   Protected mstrGSTRegistrationNumber As String 'local copy
   Protected mstrPSTRegistrationNumber As String 'local copy
   Protected mstrPSTBasis As String 'local copy
   Protected mstrPSTDetail As String 'local copy
   ''' <summary>
   ''' Required by validation: it must be exactly 36 characters and must resolve through
   ''' GetCurrentFiscalYear, so an empty value is rejected even though the other 36-character keys
   ''' may be empty.
   ''' </summary>
   Protected mstrCurrentFiscalYearID As String 'local copy
   ''' <summary>
   ''' Checked against the cutoff literal in IsValidForInsertUpdateGen; the Date default set by the
   ''' constructors is earlier than that cutoff, so a real date must be supplied before the record
   ''' can validate.
   ''' </summary>
   Protected mdtmStartupDate As Date 'local copy


   'constants for field lengths/property ranges
   Friend Const mcintFirstNameMinLength As Integer = 0
   ''' <summary>
   ''' Lengths are compared with Len on the stored values, which the string setters have already
   ''' trimmed, so leading and trailing spaces never count toward a maximum.
   ''' </summary>
   Friend Const mcintFirstNameMaxLength As Integer = 30
   Friend Const mcintLastNameMinLength As Integer = 0
   Friend Const mcintLastNameMaxLength As Integer = 30
   ''' <summary>
   ''' CompanyName is one of only three text fields with a minimum of 1, together with GSTName and
   ''' PSTName; every other text field may be empty.
   ''' </summary>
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
   Friend Const mcintPhoneNumberDayMinLength As Integer = 0
   Friend Const mcintPhoneNumberDayMaxLength As Integer = 10
   Friend Const mcintPhoneNumberEveningMinLength As Integer = 0
   Friend Const mcintPhoneNumberEveningMaxLength As Integer = 10
   Friend Const mcintFaxNumberMinLength As Integer = 0
   Friend Const mcintFaxNumberMaxLength As Integer = 10
   Friend Const mcintEMailMinLength As Integer = 0
   Friend Const mcintEMailMaxLength As Integer = 255
   Friend Const mcintQuebecEnterpriseNumberMinLength As Integer = 0
   Friend Const mcintQuebecEnterpriseNumberMaxLength As Integer = 10
   ''' <summary>
   ''' GST and PST names must be 1 to 4 characters; for example, a 5-character name fails the
   ''' maximum check and an empty name fails the minimum check.
   ''' </summary>
   Friend Const mcintGSTNameMinLength As Integer = 1
   Friend Const mcintGSTNameMaxLength As Integer = 4
   Friend Const mcintPSTNameMinLength As Integer = 1
   Friend Const mcintPSTNameMaxLength As Integer = 4
   ''' <summary>
   ''' Both rate ranges include their ends, so exactly 0 and exactly 1 are accepted by the checks in
   ''' IsValidForInsertUpdateGen.
   ''' </summary>
   Friend Const mcdecGSTRateMinValue As Decimal = 0
   Friend Const mcdecGSTRateMaxValue As Decimal = 1
   Friend Const mcdecPSTRateMinValue As Decimal = 0
   Friend Const mcdecPSTRateMaxValue As Decimal = 1
   Friend Const mcintGSTRegistrationNumberMinLength As Integer = 0
   Friend Const mcintGSTRegistrationNumberMaxLength As Integer = 16
   Friend Const mcintPSTRegistrationNumberMinLength As Integer = 0
   Friend Const mcintPSTRegistrationNumberMaxLength As Integer = 16


   'enumerated type for field names
   Friend Enum menmFields
      ''' <summary>
      ''' These values are passed as the field argument of glbError.SetError so that the caller can
      ''' tell which field failed; the numbers themselves are not used in any arithmetic here.
      ''' </summary>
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
      PhoneNumberDay = 145
      PhoneNumberEvening = 146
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
   End Enum
   'generated by prv code generation


   'properties for field(s)
   Public Property RowID() As String
      Get
         'return values
         Return (mstrRowID)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            ' Every string setter in this class uses the same pattern: Nothing is stored as an
            ' empty string and any other value is trimmed. For example, "  ab  " is stored as
            ' "ab", and a whitespace-only value becomes empty, which matters for the CompanyName
            ' checks.
            mstrRowID = String.Empty
         Else
            mstrRowID = Value.Trim
         End If
      End Set

   End Property


   Public Property BusinessInformationID() As String
      Get
         'return values
         Return (mstrBusinessInformationID)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrBusinessInformationID = String.Empty
         Else
            mstrBusinessInformationID = Value.Trim
         End If
      End Set

   End Property


   Public Property FirstName() As String
      Get
         'return values
         Return (mstrFirstName)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrFirstName = String.Empty
         Else
            mstrFirstName = Value.Trim
         End If
      End Set

   End Property


   Public Property LastName() As String
      Get
         'return values
         Return (mstrLastName)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrLastName = String.Empty
         Else
            mstrLastName = Value.Trim
         End If
      End Set

   End Property


   Public Property CompanyName() As String
      Get
         'return values
         Return (mstrCompanyName)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrCompanyName = String.Empty
         Else
            mstrCompanyName = Value.Trim
         End If
      End Set

   End Property


   Public Property Address1() As String
      Get
         'return values
         Return (mstrAddress1)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrAddress1 = String.Empty
         Else
            mstrAddress1 = Value.Trim
         End If
      End Set

   End Property


   Public Property Address2() As String
      Get
         'return values
         Return (mstrAddress2)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrAddress2 = String.Empty
         Else
            mstrAddress2 = Value.Trim
         End If
      End Set

   End Property

   Public Property City() As String
      Get
         'return values
         Return (mstrCity)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrCity = String.Empty
         Else
            mstrCity = Value.Trim
         End If
      End Set

   End Property


   Public Property Province() As String
      Get
         'return values
         Return (mstrProvince)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrProvince = String.Empty
         Else
            mstrProvince = Value.Trim
         End If
      End Set

   End Property

   Public Property PostalCode() As String
      Get
         'return values
         Return (mstrPostalCode)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrPostalCode = String.Empty
         Else
            mstrPostalCode = Value.Trim
         End If
      End Set

   End Property


   Public Property PhoneNumberDay() As String
      Get
         'return values
         Return (mstrPhoneNumberDay)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrPhoneNumberDay = String.Empty
         Else
            mstrPhoneNumberDay = Value.Trim
         End If
      End Set

   End Property


   Public Property PhoneNumberEvening() As String
      Get
         'return values
         Return (mstrPhoneNumberEvening)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrPhoneNumberEvening = String.Empty
         Else
            mstrPhoneNumberEvening = Value.Trim
         End If
      End Set
   End Property


   Public Property FaxNumber() As String
      Get
         'return values
         Return (mstrFaxNumber)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrFaxNumber = String.Empty
         Else
            mstrFaxNumber = Value.Trim
         End If
      End Set

   End Property


   Public Property EMail() As String
      Get
         'return values
         Return (mstrEMail)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrEMail = String.Empty
         Else
            mstrEMail = Value.Trim
         End If
      End Set

   End Property


   Public Property TypeOfBusiness() As String
      Get
         'return values
         Return (mstrTypeOfBusiness)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrTypeOfBusiness = String.Empty
         Else
            mstrTypeOfBusiness = Value.Trim
         End If
      End Set

   End Property


   Public Property QuebecEnterpriseNumber() As String
      Get
         'return values
         Return (mstrQuebecEnterpriseNumber)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrQuebecEnterpriseNumber = String.Empty
         Else
            mstrQuebecEnterpriseNumber = Value.Trim
         End If
      End Set

   End Property


   Public Property GSTName() As String
      Get
         'return values
         Return (mstrGSTName)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrGSTName = String.Empty
         Else
            mstrGSTName = Value.Trim
         End If
      End Set

   End Property


   Public Property PSTName() As String
      Get
         'return values
         Return (mstrPSTName)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrPSTName = String.Empty
         Else
            mstrPSTName = Value.Trim
         End If
      End Set

   End Property


   ''' <summary>
   ''' Math.Round on a Decimal with no mode argument rounds halves to even, so 0.123455 is stored as
   ''' 0.12346 while 0.123465 is also stored as 0.12346.
   ''' </summary>
   Public Property GSTRate() As Decimal
      Get
         'return values
         Return (mdecGSTRate)
      End Get
      Set(ByVal Value As Decimal)
         'set values
         mdecGSTRate = Math.Round(Value, 5)

      End Set
   End Property


   ''' <summary>
   ''' Rounds like GSTRate; because UserCheck assigns through this property when it rescales, the
   ''' rescaled PST rate is rounded too.
   ''' </summary>
   Public Property PSTRate() As Decimal
      Get
         'return values
         Return (mdecPSTRate)
      End Get
      Set(ByVal Value As Decimal)
         'set values
         mdecPSTRate = Math.Round(Value, 5)

      End Set
   End Property


   Public Property GSTRegistrationNumber() As String
      Get
         'return values
         Return (mstrGSTRegistrationNumber)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrGSTRegistrationNumber = String.Empty
         Else
            mstrGSTRegistrationNumber = Value.Trim
         End If
      End Set

   End Property


   Public Property PSTRegistrationNumber() As String
      Get
         'return values
         Return (mstrPSTRegistrationNumber)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrPSTRegistrationNumber = String.Empty
         Else
            mstrPSTRegistrationNumber = Value.Trim
         End If
      End Set

   End Property


   Public Property PSTBasis() As String
      Get
         'return values
         Return (mstrPSTBasis)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrPSTBasis = String.Empty
         Else
            mstrPSTBasis = Value.Trim
         End If
      End Set

   End Property


   Public Property PSTDetail() As String
      Get
         'return values
         Return (mstrPSTDetail)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrPSTDetail = String.Empty
         Else
            mstrPSTDetail = Value.Trim
         End If
      End Set

   End Property


   Public Property CurrentFiscalYearID() As String
      Get
         'return values
         Return (mstrCurrentFiscalYearID)
      End Get
      Set(ByVal Value As String)
         'set values
         If (Value Is Nothing) Then
            mstrCurrentFiscalYearID = String.Empty
         Else
            mstrCurrentFiscalYearID = Value.Trim
         End If
      End Set

   End Property

   ''' <summary>
   ''' Unlike the string and rate setters, the date is stored exactly as given, with no
   ''' normalisation.
   ''' </summary>
   Public Property StartupDate() As Date
      Get
         'return values
         Return (mdtmStartupDate)
      End Get
      Set(ByVal Value As Date)
         'set values
         mdtmStartupDate = Value
      End Set

   End Property
   ''' <summary>
   ''' Checks the fields in a fixed order and returns False at the first failure, after recording an
   ''' error code, the menmFields value and the field name; so when several fields are bad, only the
   ''' first one in this order is reported. It returns True only after every check has passed.
   ''' </summary>
   Public Function IsValidForInsertUpdateGen() As Boolean

      'check the validity of every field
      'ROW ID - CharacterString
      If ((Len(mstrRowID) <> 0) And _
         (Len(mstrRowID) <> 36)) Then
         'error
         glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
         ' Both ID checks accept an empty value or a value of exactly 36 characters; a 35- or
         ' 37-character value fails with code 4754, and an empty string passes.
         Return (False)
      End If
      'BusinessInformationID - CharacterString
      If ((Len(mstrBusinessInformationID) <> 0) And _
         (Len(mstrBusinessInformationID) <> 36)) Then
         'error
         glbError.SetError(4754, menmFields.BusinessInformationID, "BusinessInformationID", "", "")
         Return (False)
      End If

      'FirstName - CharacterString
      If (Len(mstrFirstName) > mcintFirstNameMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.FirstName, "FirstName", "", "")
         Return (False)
      ElseIf (Len(mstrFirstName) < mcintFirstNameMinLength) Then
         'error
         glbError.SetError(4751, menmFields.FirstName, "FirstName", "", "")
         ' An empty FirstName passes here because its minimum is 0; the same applies to every
         ' field whose min constant is 0.
         Return (False)
      End If

      'LastName - CharacterString
      If (Len(mstrLastName) > mcintLastNameMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.LastName, "LastName", "", "")
         Return (False)
      ElseIf (Len(mstrLastName) < mcintLastNameMinLength) Then
         'error
         glbError.SetError(4751, menmFields.LastName, "LastName", "", "")
         Return (False)
      End If

      'CompanyName - CharacterString
      If (Len(mstrCompanyName) > mcintCompanyNameMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.CompanyName, "CompanyName", "", "")
         ' The maximum is checked first, so a 61-character company name is reported with code 3014
         ' and the minimum check is not reached.
         Return (False)
      ElseIf (Len(mstrCompanyName) < mcintCompanyNameMinLength) Then
         'error
         glbError.SetError(4751, menmFields.CompanyName, "CompanyName", "", "")
         ' On the insert and update paths, UserCheck has already rejected an empty CompanyName
         ' with its own code, so this branch is reached only when this method is called directly.
         Return (False)
      End If

      'Address1 - CharacterString
      If (Len(mstrAddress1) > mcintAddress1MaxLength) Then
         'error
         glbError.SetError(3014, menmFields.Address1, "Address1", "", "")
         Return (False)
      ElseIf (Len(mstrAddress1) < mcintAddress1MinLength) Then
         'error
         glbError.SetError(4751, menmFields.Address1, "Address1", "", "")
         Return (False)
      End If

      'Address2 - CharacterString
      If (Len(mstrAddress2) > mcintAddress2MaxLength) Then
         'error
         glbError.SetError(3014, menmFields.Address2, "Address2", "", "")
         Return (False)
      ElseIf (Len(mstrAddress2) < mcintAddress2MinLength) Then
         'error
         glbError.SetError(4751, menmFields.Address2, "Address2", "", "")
         Return (False)
      End If

      'City - CharacterString
      If (Len(mstrCity) > mcintCityMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.City, "City", "", "")
         Return (False)
      ElseIf (Len(mstrCity) < mcintCityMinLength) Then
         'error
         glbError.SetError(4751, menmFields.City, "City", "", "")
         Return (False)
      End If

      'Province - CharacterString
      If (Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrProvince))) Then
         'error
         glbError.SetError(3029, menmFields.Province, "Province", "", "")
         ' Province is validated only by membership in its static list, not by length; a value
         ' that StExists does not find fails with code 3029.
         Return (False)
      End If

      'PostalCode - CharacterString
      If (Len(mstrPostalCode) > mcintPostalCodeMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.PostalCode, "PostalCode", "", "")
         Return (False)
      ElseIf (Len(mstrPostalCode) < mcintPostalCodeMinLength) Then
         'error
         glbError.SetError(4751, menmFields.PostalCode, "PostalCode", "", "")
         Return (False)
      End If

      'PhoneNumberDay - CharacterString
      If (Len(mstrPhoneNumberDay) > mcintPhoneNumberDayMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.PhoneNumberDay, "PhoneNumberDay", "", "")
         Return (False)
      ElseIf (Len(mstrPhoneNumberDay) < mcintPhoneNumberDayMinLength) Then
         'error
         glbError.SetError(4751, menmFields.PhoneNumberDay, "PhoneNumberDay", "", "")
         Return (False)
      End If

      'PhoneNumberEvening - CharacterString
      If (Len(mstrPhoneNumberEvening) > mcintPhoneNumberEveningMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.PhoneNumberEvening, "PhoneNumberEvening", "", "")
         Return (False)
      ElseIf (Len(mstrPhoneNumberEvening) < mcintPhoneNumberEveningMinLength) Then
         'error
         glbError.SetError(4751, menmFields.PhoneNumberEvening, "PhoneNumberEvening", "", "")
         Return (False)
      End If

      'FaxNumber - CharacterString
      If (Len(mstrFaxNumber) > mcintFaxNumberMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.FaxNumber, "FaxNumber", "", "")
         Return (False)
      ElseIf (Len(mstrFaxNumber) < mcintFaxNumberMinLength) Then
         'error
         glbError.SetError(4751, menmFields.FaxNumber, "FaxNumber", "", "")
         Return (False)
      End If

      'EMail - CharacterString
      If (Len(mstrEMail) > mcintEMailMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.EMail, "EMail", "", "")
         Return (False)
      ElseIf (Len(mstrEMail) < mcintEMailMinLength) Then
         'error
         glbError.SetError(4751, menmFields.EMail, "EMail", "", "")
         Return (False)
      End If

      'TypeOfBusiness - CharacterString
      If (Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.BusinessType, mstrTypeOfBusiness))) Then
         'error
         glbError.SetError(3029, menmFields.TypeOfBusiness, "TypeOfBusiness", "", "")
         ' Same list-membership rule as Province, but against the BusinessType list.
         Return (False)
      End If

      'QuebecEnterpriseNumber - CharacterString
      If (Len(mstrQuebecEnterpriseNumber) > mcintQuebecEnterpriseNumberMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.QuebecEnterpriseNumber, "QuebecEnterpriseNumber", "", "")
         Return (False)
      ElseIf (Len(mstrQuebecEnterpriseNumber) < mcintQuebecEnterpriseNumberMinLength) Then
         'error
         glbError.SetError(4751, menmFields.QuebecEnterpriseNumber, "QuebecEnterpriseNumber", "", "")
         Return (False)
      End If

      'GSTName - CharacterString
      If (Len(mstrGSTName) > mcintGSTNameMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.GSTName, "GSTName", "", "")
         Return (False)
      ElseIf (Len(mstrGSTName) < mcintGSTNameMinLength) Then
         'error
         glbError.SetError(4751, menmFields.GSTName, "GSTName", "", "")
         ' Trimming happens before this check, so a 4-character name padded with spaces still
         ' passes.
         Return (False)
      End If

      'PSTName - CharacterString
      If (Len(mstrPSTName) > mcintPSTNameMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.PSTName, "PSTName", "", "")
         Return (False)
      ElseIf (Len(mstrPSTName) < mcintPSTNameMinLength) Then
         'error
         glbError.SetError(4751, menmFields.PSTName, "PSTName", "", "")
         Return (False)
      End If

      'GSTRate - Amount
      If ((mdecGSTRate < mcdecGSTRateMinValue) Or (mdecGSTRate > mcdecGSTRateMaxValue)) Then
         'error
         glbError.SetError(4752, menmFields.GSTRate, "GSTRate", _
            mcdecGSTRateMinValue.ToString, mcdecGSTRateMaxValue.ToString)
         ' Bounds are inclusive: 1 passes, while 1.00001 or -0.00001 fails with code 4752, and the
         ' min and max values go along as text for the error message.
         Return (False)
      End If

      'PSTRate - Amount
      If ((mdecPSTRate < mcdecPSTRateMinValue) Or (mdecPSTRate > mcdecPSTRateMaxValue)) Then
         'error
         glbError.SetError(4752, menmFields.PSTRate, "PSTRate", _
            mcdecPSTRateMinValue.ToString, mcdecPSTRateMaxValue.ToString)
         Return (False)
      End If

      'GSTRegistrationNumber - CharacterString
      If (Len(mstrGSTRegistrationNumber) > mcintGSTRegistrationNumberMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.GSTRegistrationNumber, "GSTRegistrationNumber", "", "")
         Return (False)
      ElseIf (Len(mstrGSTRegistrationNumber) < mcintGSTRegistrationNumberMinLength) Then
         'error
         glbError.SetError(4751, menmFields.GSTRegistrationNumber, "GSTRegistrationNumber", "", "")
         Return (False)
      End If

      'PSTRegistrationNumber - CharacterString
      If (Len(mstrPSTRegistrationNumber) > mcintPSTRegistrationNumberMaxLength) Then
         'error
         glbError.SetError(3014, menmFields.PSTRegistrationNumber, "PSTRegistrationNumber", "", "")
         Return (False)
      ElseIf (Len(mstrPSTRegistrationNumber) < mcintPSTRegistrationNumberMinLength) Then
         'error
         glbError.SetError(4751, menmFields.PSTRegistrationNumber, "PSTRegistrationNumber", "", "")
         Return (False)
      End If

      'PSTBasis - CharacterString
      If (Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PSTBasis, mstrPSTBasis))) Then
         'error
         glbError.SetError(3029, menmFields.PSTBasis, "PSTBasis", "", "")
         ' PSTBasis must be in its static list; AdjustedPSTRate then treats "A" as one case and
         ' every other accepted value as the other.
         Return (False)
      End If

      'PSTDetail - CharacterString
      If (Not (mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PSTDetail, mstrPSTDetail))) Then
         'error
         glbError.SetError(3029, menmFields.PSTDetail, "PSTDetail", "", "")
         ' Same list-membership rule, checked against the PSTDetail list.
         Return (False)
      End If

      'CurrentFiscalYearID - CharacterString
      If ((Len(mstrCurrentFiscalYearID) <> 0) And _
         (Len(mstrCurrentFiscalYearID) <> 36)) Then
         'error
         glbError.SetError(4754, menmFields.CurrentFiscalYearID, "CurrentFiscalYearID", "", "")
         ' CurrentFiscalYearID goes through three stages: first the length must be 0 or 36, then
         ' the empty case that the length test let through is rejected with code 3033, and finally
         ' the key must resolve to a record.
         Return (False)
      ElseIf (mstrCurrentFiscalYearID = String.Empty) Then
         glbError.SetError(3033, menmFields.CurrentFiscalYearID, "CurrentFiscalYearID", "", "")
         Return (False)
      ElseIf GetCurrentFiscalYear Is Nothing Then
         'error
         glbError.SetError(3018, _
            menmFields.CurrentFiscalYearID, "CurrentFiscalYearID", "", "")
         ' GetCurrentFiscalYear performs a lookup through prvGXFiscalYears.GetByKey each time, so
         ' every validation of this record runs that lookup; a 36-character key with no matching
         ' record fails with code 3018.
         Return (False)
      End If

   ' A StartupDate left at the Date default, which is its minimum value, is earlier than this
   ' cutoff and fails with code 3362.
   If (mdtmStartupDate < #1/1/1900#) Then
      'error
      glbError.SetError(3362, menmFields.StartupDate, "StartupDate", "", "")
      Return (False)
   End If

      ' Reaching this line means every field passed in the order above; adding a new check before
      ' this point changes which error is reported first when several fields are invalid.
      Return (True)

   End Function
   'generated by prv code generation


   Protected Function IsValidForDeleteGen() As Boolean


      'check the validity of every field
      'BusinessInformationID - CharacterString
      If (Not (prvGXBusinessInformation.Exists(mstrBusinessInformationID))) Then
         'error
         glbError.SetError(3017, "", "", "")
         ' The delete rule checks only that the key exists through
         ' prvGXBusinessInformation.Exists; it uses the SetError overload without a field
         ' argument, so no menmFields value is reported.
         Return (False)
      End If


      Return (True)

   End Function
   'generated by prv code generation


   Public Function GetCurrentFiscalYear() As clsGXFiscalYears

      ' An empty key returns Nothing without a lookup; otherwise the result of GetByKey is
      ' returned as is, and nothing is cached between calls.
      If (mstrCurrentFiscalYearID = String.Empty) Then
         Return Nothing
      Else
         Return prvGXFiscalYears.GetByKey(mstrCurrentFiscalYearID)
      End If
   End Function

   ''' <summary>
   ''' Returns the key, not a readable name, so lists keyed on this value show the
   ''' BusinessInformationID text.
   ''' </summary>
   Public Function GetListKey() As String
      'returns the value of the key field to be displayed in lists
      Return mstrBusinessInformationID
   End Function

   ''' <summary>
   ''' MemberwiseClone copies every field value; all fields are String, Decimal or Date, and the
   ''' setters replace strings rather than change them, so setting a property on the copy leaves the
   ''' original unchanged.
   ''' </summary>
   Public Function Clone() As clsGXBusinessInformation

      'make a shallow copy
      Return CType(Me.MemberwiseClone, clsGXBusinessInformation)

   End Function

   ''' <summary>
   ''' Builds a record from every field except RowID and BusinessInformationID, which stay empty.
   ''' </summary>
   Public Sub New(ByVal strFirstName As String, _
         ByVal strLastName As String, _
         ByVal strCompanyName As String, _
         ByVal strAddress1 As String, _
         ByVal strAddress2 As String, _
         ByVal strCity As String, _
         ByVal strProvince As String, _
         ByVal strPostalCode As String, _
         ByVal strPhoneNumberDay As String, _
         ByVal strPhoneNumberEvening As String, _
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
         ByVal dtmStartupDate As Date)

      'initialize members
      mstrRowID = String.Empty
      mstrBusinessInformationID = String.Empty
      mstrFirstName = String.Empty
      mstrLastName = String.Empty
      mstrCompanyName = String.Empty
      mstrAddress1 = String.Empty
      mstrAddress2 = String.Empty
      mstrCity = String.Empty
      mstrPostalCode = String.Empty
      mstrPhoneNumberDay = String.Empty
      mstrPhoneNumberEvening = String.Empty
      mstrFaxNumber = String.Empty
      mstrEMail = String.Empty
      mstrQuebecEnterpriseNumber = String.Empty
      mstrGSTName = String.Empty
      mstrPSTName = String.Empty
      mstrGSTRegistrationNumber = String.Empty
      mstrPSTRegistrationNumber = String.Empty
      mstrCurrentFiscalYearID = String.Empty
      mdtmStartupDate = Nothing

      'process args
      mstrFirstName = strFirstName
      ' Arguments are assigned straight to the fields, not through the property setters, so they
      ' are stored untrimmed, a Nothing argument stays Nothing, and the rates are not rounded.
      mstrLastName = strLastName
      mstrCompanyName = strCompanyName
      mstrAddress1 = strAddress1
      mstrAddress2 = strAddress2
      mstrCity = strCity
      mstrProvince = strProvince
      mstrPostalCode = strPostalCode
      mstrPhoneNumberDay = strPhoneNumberDay
      mstrPhoneNumberEvening = strPhoneNumberEvening
      mstrFaxNumber = strFaxNumber
      mstrEMail = strEMail
      mstrTypeOfBusiness = strTypeOfBusiness
      mstrQuebecEnterpriseNumber = strQuebecEnterpriseNumber
      mstrGSTName = strGSTName
      mstrPSTName = strPSTName
      ' For example, a decGSTRate of 0.123456 keeps six decimals here, while assigning the same
      ' value to GSTRate would store 0.12346.
      mdecGSTRate = decGSTRate
      mdecPSTRate = decPSTRate
      mstrGSTRegistrationNumber = strGSTRegistrationNumber
      mstrPSTRegistrationNumber = strPSTRegistrationNumber
      mstrPSTBasis = strPSTBasis
      mstrPSTDetail = strPSTDetail
      mstrCurrentFiscalYearID = strCurrentFiscalYearID
      mdtmStartupDate = dtmStartupDate

   End Sub

   ''' <summary>
   ''' Leaves both rates at 0 and the startup date at the Date default, so the record does not
   ''' validate until at least CompanyName, the tax names, the list fields, CurrentFiscalYearID and
   ''' StartupDate are set.
   ''' </summary>
   Public Sub New()
      'initialize members
      mstrRowID = String.Empty
      mstrBusinessInformationID = String.Empty
      mstrFirstName = String.Empty
      mstrLastName = String.Empty
      mstrCompanyName = String.Empty
      mstrAddress1 = String.Empty
      mstrAddress2 = String.Empty
      mstrCity = String.Empty
      mstrPostalCode = String.Empty
      mstrPhoneNumberDay = String.Empty
      mstrPhoneNumberEvening = String.Empty
      mstrFaxNumber = String.Empty
      mstrEMail = String.Empty
      mstrQuebecEnterpriseNumber = String.Empty
      mstrGSTName = String.Empty
      mstrPSTName = String.Empty
      mstrGSTRegistrationNumber = String.Empty
      mstrPSTRegistrationNumber = String.Empty
      mstrCurrentFiscalYearID = String.Empty
      ' Nothing for a Date gives its minimum value, which IsValidForInsertUpdateGen rejects.
      mdtmStartupDate = Nothing
   End Sub

   ''' <summary>
   ''' Reads through the public properties, so the formatter receives the trimmed values; it passes
   ''' the company name, address, day phone and fax, and the evening phone is left out.
   ''' </summary>
   Public ReadOnly Property LetterHead() As String
      Get

         Return utlCmn.FormatAddress(CompanyName, _
            Address1, _
            Address2, _
            City, _
            Province, _
            PostalCode, _
            PhoneNumberDay, _
            FaxNumber)

      End Get
   End Property
   ''' <summary>
   ''' Passes the name and postal address only, with no phone or fax, to FormatAddressRemit.
   ''' </summary>
   Public Function AddressLabelRemit() As String
      ' print the company address on an envelope
      Return utlCmn.FormatAddressRemit(CompanyName, _
         Address1, _
         Address2, _
         City, _
         Province, _
         PostalCode)
   End Function

   ''' <summary>
   ''' Passes the same arguments in the same order as LetterHead, so both return the same text for
   ''' the same record.
   ''' </summary>
   Public Function AddressLabelChequeDesigner() As String
      Return utlCmn.FormatAddress(CompanyName, _
                                   Address1, _
                                   Address2, _
                                   City, _
                                   Province, _
                                   PostalCode, _
                                   PhoneNumberDay, _
                                   FaxNumber)
   End Function
   ''' <summary>
   ''' Passes the day phone, the fax and an empty string as the last three arguments of
   ''' FormatAddressBusiness.
   ''' </summary>
   Public Function AddressLabelInvoiceDesigner() As String
      ' print the company address on invoice
      Return utlCmn.FormatAddressBusiness( _
         CompanyName, _
         Address1, _
         Address2, _
         City, _
         Province, _
         PostalCode, _
         PhoneNumberDay, _
         FaxNumber, _
         "")
   End Function

   ''' <summary>
   ''' Passes the day phone, the evening phone and the fax as the last three arguments of
   ''' FormatAddressBusiness.
   ''' </summary>
   Public Function AddressLabelInvoice() As String
      ' print the company address on invoice
      Return utlCmn.FormatAddressBusiness( _
         CompanyName, _
         Address1, _
         Address2, _
         City, _
         Province, _
         PostalCode, _
         PhoneNumberDay, _
         PhoneNumberEvening, _
         FaxNumber)
   End Function

   ''' <summary>
   ''' Uses exact equality with 0; because the setter rounds to five decimals, a PSTRate of 0.000004
   ''' assigned through the property becomes 0 and counts as having no PST.
   ''' </summary>
   Public Function IsHSTOnly() As Boolean

      ' Returns True if no PST is collected; ie PSTRate is 0
      Return (PSTRate = 0)

   End Function
   ''' <summary>
   ''' For basis "A" it returns PSTRate unchanged; any other value, including an empty string,
   ''' returns PSTRate multiplied by (1 + GSTRate). For example, PSTRate 0.08 and GSTRate 0.05 give
   ''' 0.08 + 0.004 = 0.084, or 0.08 with basis "A". The result is not rounded.
   ''' </summary>
   Public Function AdjustedPSTRate() As Decimal

      ' Use this function to correctly calculate the rate for PST
      ' depending the basis for the calculation
      ' PST is usually charged on the pre-GST price. In this case the basis
      ' is said to be "B", for "Before GST"
      ' In some case, the PST is computed on the price after applying the GST,
      ' this is certainly the case for imported taxables. In this case the
      ' basis is said to be "A", for "After GST"

      If PSTBasis = "A" Then
         ' basis is a - after GST
         Return PSTRate
      Else
         'basis is b - before GST - which is the common situation
         Return PSTRate + PSTRate * GSTRate
      End If

   End Function

   ''' <summary>
   ''' Runs UserCheck first and then the field-by-field rules. Since UserCheck can rewrite GSTRate
   ''' and PSTRate, this method can change the object it validates.
   ''' </summary>
   Public Function IsValidForInsert() As Boolean

      ' UserCheck must come first: it rescales small rates into the 0 to 1 range that the later
      ' mcdec checks expect, and it reports an empty CompanyName with its own code.
      If Not UserCheck() Then Return False
      'check validity of the fields
      If (Not (IsValidForInsertUpdateGen())) Then
         Return (False)
      End If


      Return (True)


   End Function


   ''' <summary>
   ''' Updates are held to exactly the insert rules, including the rate rescaling in UserCheck.
   ''' </summary>
   Public Function IsValidForUpdate() As Boolean

      'check validity of the fields
      Return IsValidForInsert()

   End Function


   ''' <summary>
   ''' Only the key-existence rule applies here; no field values are checked on delete.
   ''' </summary>
   Public Function IsValidForDelete() As Boolean

      'check validity of the fields
      If (Not (IsValidForDeleteGen())) Then
         Return (False)
      End If


      Return (True)

   End Function

   ''' <summary>
   ''' Applies the business rules that come before the generated checks: the company name must not
   ''' be empty, and each rate is first rescaled when it looks too small and then range-checked. It
   ''' stops at the first error it records.
   ''' </summary>
   Private Function UserCheck(Optional ByVal bNewDatabase As Boolean = False) As Boolean

      ' Compares the trimmed value held by the property, so a name made only of spaces is also
      ' rejected here.
      If Me.CompanyName = String.Empty Then
         glbError.SetError(91, _
                           138, _
                           "", _
                           "", _
                           "")
         Return (False)
      End If

      ' business validation
      If Me.GSTRate * 100 > 0 And Me.GSTRate * 100 < 1 Then
         ' A rate whose percentage falls strictly between 0 and 1 is multiplied by 100: 0.005
         ' gives 0.5 and becomes 0.5, which then passes the range check as 50 percent. A rate of
         ' 0.01 gives exactly 1, so it is left as is. The assignment goes through the setter and
         ' is rounded to five decimals.
         Me.GSTRate = Me.GSTRate * 100
      End If
      ' The rate times 100 must lie within 0 to 100, so the rate itself must lie within 0 to 1;
      ' for example, 1.5 gives 150 and -0.2 gives -20, and both fail with code 427.
      If Me.GSTRate * 100 < 0 Or Me.GSTRate * 100 > 100 Then
         glbError.SetError(427, _
                           menmFields.GSTRate, _
                           "", _
                           "", _
                           "")
         Return (False)
      End If


      If Me.PSTRate * 100 > 0 And Me.PSTRate * 100 < 1 Then
         ' Same rescaling as GSTRate: 0.0075 gives 0.75 and becomes 0.75, while 0.02 gives 2 and
         ' is left unchanged.
         Me.PSTRate = Me.PSTRate * 100
      End If
      ' Out-of-range PST rates fail with code 428; for example, 1.2 gives 120.
      If Me.PSTRate * 100 < 0 Or Me.PSTRate * 100 > 100 Then
         glbError.SetError(428, _
                           menmFields.PSTRate, _
                           "", _
                           "", _
                           "")
         Return (False)
      End If


      ' Passing here means CompanyName is not empty and both rates lie within 0 to 1, the same
      ' range that IsValidForInsertUpdateGen checks next against the mcdec constants.
      Return True

   End Function
End Class
End Namespace
