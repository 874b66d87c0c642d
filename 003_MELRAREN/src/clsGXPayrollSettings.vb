' Holds one payroll settings record: the IDs of five ledger accounts and three remittance
' contacts, two remittance frequencies, a pay cycle, cheque printing flags, three vacation rate
' and start tiers, a date, and two account numbers. String setters turn Nothing into an empty
' string and trim spaces, and rate setters round to nine decimal places. IsValidForInsert and
' IsValidForUpdate first run IsValidForInsertUpdateGen, then ValidateVacationRates when a tier
' count is given, then the federal and Quebec account number format checks, stopping at the first
' failure. Related accounts and contacts are loaded through prvGXAccounts and prvGXContacts, and
' code values are looked up through mgrGXStatic. Each failure is reported through
' glbError.SetError before the method returns False.
Option Strict On
Option Explicit On

Class clsGXPayrollSettings
    'All the fields within the table, represented as protected variables.
    Protected mstrRowID As String
    Protected mstrPayrollSettingID As String
    Protected mstrChequingAccountID As String
    Protected mstrVacationPayLiabilityAccountID As String
    Protected mstrAdvancesAccountID As String
    Protected mstrHSFAccountID As String
    Protected mstrWCBAccountID As String
    Protected mstrCRARemittanceContactID As String
    Protected mstrQuebecRemittanceContactID As String
    Protected mstrWCBRemittanceContactID As String
    ''' <summary>
    ''' Integer codes with no check in their setters; the validator looks them up in the mgrGXStatic
    ''' lists RemittanceCRA and RemittanceWCB.
    ''' </summary>
    Protected mintRemittanceFrequency As Integer
    Protected mintWCBRemittanceFrequency As Integer
    ''' <summary>
    ''' Looked up in the string lists PayCycle and VacationType by the validator after the setter
    ''' has trimmed it.
    ''' </summary>
    Protected mstrPreferredPayCycle As String
    Protected mblnShowEmployeeNumberOnCheque As Boolean
    Protected mblnShowPayPeriodOnCheque As Boolean
    Protected mstrVacationDisplayType As String
    ''' <summary>
    ''' The three rate fields pair with the three start fields as tiers, and ValidateVacationRates
    ''' requires both to rise strictly from tier to tier for as many tiers as the caller says are
    ''' used.
    ''' </summary>
    Protected mdecVacationRate1 As Decimal
    Protected mdecVacationRate2 As Decimal
    Protected mdecVacationRate3 As Decimal
    Protected mintVacationStart1 As Integer
    Protected mintVacationStart2 As Integer
    Protected mintVacationStart3 As Integer
    ''' <summary>
    ''' An absent date is held as glbConstants.cndtEmptyDate rather than as a null, and
    ''' LastTD1IndexDateNullable converts between the two forms.
    ''' </summary>
    Protected mdtmLastTD1IndexDate As Date
    ''' <summary>
    ''' Checked for format only when non-empty, by CheckAccountNumber and CheckQuebecAccountNumber.
    ''' </summary>
    Protected mstrAccountNumber As String
    Protected mstrQuebecAccountNumber As String
    Protected mblnPrintPayStubOnly As Boolean

    ''' <summary>
    ''' Each member's number is converted with CInt and passed as the second argument of
    ''' glbError.SetError to mark which field failed; the numbers run one per field, in field order,
    ''' from 525 to 550.
    ''' </summary>
    Friend Enum menmFields
        RowID = 525
        PayrollSettingID = 526
        ChequingAccountID = 527
        VacationPayLiabilityAccountID = 528
        AdvancesAccountID = 529
        HSFAccountID = 530
        WCBAccountID = 531
        CRARemittanceContactID = 532
        QuebecRemittanceContactID = 533
        WCBRemittanceContactID = 534
        RemittanceFrequency = 535
        WCBRemittanceFrequency = 536
        PreferredPayCycle = 537
        ShowEmployeeNumberOnCheque = 538
        ShowPayPeriodOnCheque = 539
        VacationDisplayType = 540
        VacationRate1 = 541
        VacationRate2 = 542
        VacationRate3 = 543
        VacationStart1 = 544
        VacationStart2 = 545
        VacationStart3 = 546
        LastTD1IndexDate = 547
        AccountNumber = 548
        QuebecAccountNumber = 549
        PrintPayStubOnly = 550
    End Enum


    ''' <summary>
    ''' Every string property follows the same setter pattern: Nothing is stored as String.Empty and
    ''' any other value is trimmed, so a string field set through its property never holds Nothing.
    ''' </summary>
    Public Property RowID() As String
        Get
            '---------------
            'Returns RowID
            '---------------
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            '--------------------------------
            'Sets RowID.
            '--------------------------------
            If Value Is Nothing Then
                mstrRowID = String.Empty
                Return

            End If

            ' Trim removes spaces at the ends only, so " 12 34 " is stored as "12 34" with its
            ' inner space. That length still counts toward the validator's 36-character ID rule.
            mstrRowID = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' This is the key that GetListKey returns and that IsValidForDeleteGen looks up. The
    ''' parameterised constructor leaves it empty, so it has to be set here before a delete check
    ''' can find the record.
    ''' </summary>
    Public Property PayrollSettingID() As String
        Get
            '----------------------------
            'Returns PayrollSettingID
            '----------------------------
            PayrollSettingID = mstrPayrollSettingID
        End Get
        Set(ByVal Value As String)
            '-----------------------------------------
            'Sets PayrollSettingID.
            '-----------------------------------------
            If Value Is Nothing Then
                mstrPayrollSettingID = String.Empty
                Return

            End If

            mstrPayrollSettingID = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' Must be empty or 36 characters long, then non-empty, then an existing account whose TypeCode
    ''' is B or R and whose IsPostable is True.
    ''' </summary>
    Public Property ChequingAccountID() As String
        Get
            '------------------------------
            'Returns ChequingAccountID
            '------------------------------
            ChequingAccountID = mstrChequingAccountID
        End Get
        Set(ByVal Value As String)
            '-------------------------------------------
            'Sets ChequingAccountID.
            '-------------------------------------------
            If Value Is Nothing Then
                mstrChequingAccountID = String.Empty
                Return

            End If

            mstrChequingAccountID = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' The validator requires an existing account with TypeCode L and with IsUserPostable (not
    ''' IsPostable) set to True.
    ''' </summary>
    Public Property VacationPayLiabilityAccountID() As String
        Get
            '---------------------------------------
            'Returns VacationPayLiabilityAccountID
            '---------------------------------------
            VacationPayLiabilityAccountID = mstrVacationPayLiabilityAccountID
        End Get
        Set(ByVal Value As String)
            '----------------------------------------------------
            'Sets VacationPayLiabilityAccountID.
            '----------------------------------------------------
            If Value Is Nothing Then
                mstrVacationPayLiabilityAccountID = String.Empty
                Return

            End If

            mstrVacationPayLiabilityAccountID = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' The validator requires an existing account with TypeCode A and with IsUserPostable set to
    ''' True.
    ''' </summary>
    Public Property AdvancesAccountID() As String
        Get
            '------------------------------
            'Returns AdvancesAccountID
            '------------------------------
            AdvancesAccountID = mstrAdvancesAccountID
        End Get
        Set(ByVal Value As String)
            '-------------------------------------------
            'Sets AdvancesAccountID.
            '-------------------------------------------
            If Value Is Nothing Then
                mstrAdvancesAccountID = String.Empty
                Return

            End If

            mstrAdvancesAccountID = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' The validator requires an existing account with TypeCode E and with IsPostable set to True.
    ''' </summary>
    Public Property HSFAccountID() As String
        Get
            '----------------------
            'Returns HSFAccountID
            '----------------------
            HSFAccountID = mstrHSFAccountID
        End Get
        Set(ByVal Value As String)
            '-------------------------------------
            'Sets HSFAccountID.
            '-------------------------------------
            If Value Is Nothing Then
                mstrHSFAccountID = String.Empty
                Return

            End If

            mstrHSFAccountID = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' Has the same rules as HSFAccountID: TypeCode E and IsPostable True.
    ''' </summary>
    Public Property WCBAccountID() As String
        Get
            '----------------------
            'Returns WCBAccountID
            '----------------------
            WCBAccountID = mstrWCBAccountID
        End Get
        Set(ByVal Value As String)
            '-------------------------------------
            'Sets WCBAccountID.
            '-------------------------------------
            If Value Is Nothing Then
                mstrWCBAccountID = String.Empty
                Return

            End If

            mstrWCBAccountID = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' Contact IDs must be 36 characters, non-empty, and found by prvGXContacts.GetByKey; no other
    ''' property of the contact is tested.
    ''' </summary>
    Public Property CRARemittanceContactID() As String
        Get
            '---------------------------------
            'Returns CRARemittanceContactID
            '---------------------------------
            CRARemittanceContactID = mstrCRARemittanceContactID
        End Get
        Set(ByVal Value As String)
            '---------------------------------------------------
            'Sets CRARemittanceContactID.
            '---------------------------------------------------
            If Value Is Nothing Then
                mstrCRARemittanceContactID = String.Empty
                Return

            End If

            mstrCRARemittanceContactID = Trim(Value)
        End Set
    End Property


    Public Property QuebecRemittanceContactID() As String
        Get
            '------------------------------------
            'Returns QuebecRemittanceContactID
            '------------------------------------
            QuebecRemittanceContactID = mstrQuebecRemittanceContactID
        End Get
        Set(ByVal Value As String)
            '------------------------------------------------------
            'Sets QuebecRemittanceContactID.
            '------------------------------------------------------
            If Value Is Nothing Then
                mstrQuebecRemittanceContactID = String.Empty
                Return

            End If

            mstrQuebecRemittanceContactID = Trim(Value)
        End Set
    End Property


    Public Property WCBRemittanceContactID() As String
        Get
            '---------------------------------
            'Returns WCBRemittanceContactID
            '---------------------------------
            WCBRemittanceContactID = mstrWCBRemittanceContactID
        End Get
        Set(ByVal Value As String)
            '---------------------------------------------------
            'Sets WCBRemittanceContactID.
            '---------------------------------------------------
            If Value Is Nothing Then
                mstrWCBRemittanceContactID = String.Empty
                Return

            End If

            mstrWCBRemittanceContactID = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' Stored as given. A code missing from the RemittanceCRA list is accepted here and only
    ''' rejected by the validator.
    ''' </summary>
    Public Property RemittanceFrequency() As Integer
        Get
            '----------------------------
            'Returns RemittanceFrequency
            '----------------------------
            RemittanceFrequency = mintRemittanceFrequency
        End Get
        Set(ByVal Value As Integer)
            '---------------------------
            'Sets RemittanceFrequency.
            '---------------------------
            mintRemittanceFrequency = Value

        End Set
    End Property


    Public Property WCBRemittanceFrequency() As Integer
        Get
            '-------------------------------
            'Returns WCBRemittanceFrequency
            '-------------------------------
            WCBRemittanceFrequency = mintWCBRemittanceFrequency
        End Get
        Set(ByVal Value As Integer)
            '------------------------------
            'Sets WCBRemittanceFrequency.
            '------------------------------
            mintWCBRemittanceFrequency = Value

        End Set
    End Property


    ''' <summary>
    ''' Because the value is trimmed before it is stored, " W " and "W" reach the mgrGXStatic
    ''' PayCycle lookup as the same code.
    ''' </summary>
    Public Property PreferredPayCycle() As String
        Get
            '-----------------------------
            'Returns PreferredPayCycle
            '-----------------------------
            PreferredPayCycle = mstrPreferredPayCycle
        End Get
        Set(ByVal Value As String)
            '-------------------------------------------
            'Sets PreferredPayCycle.
            '-------------------------------------------
            If Value Is Nothing Then
                mstrPreferredPayCycle = String.Empty
                Return

            End If

            mstrPreferredPayCycle = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' The Boolean flags are stored as given and are not examined by any validation method.
    ''' </summary>
    Public Property ShowEmployeeNumberOnCheque() As Boolean
        Get
            '------------------------------------
            'Returns ShowEmployeeNumberOnCheque
            '------------------------------------
            ShowEmployeeNumberOnCheque = mblnShowEmployeeNumberOnCheque
        End Get
        Set(ByVal Value As Boolean)
            '------------------------------------
            'Sets ShowEmployeeNumberOnCheque.
            '------------------------------------
            mblnShowEmployeeNumberOnCheque = Value

        End Set
    End Property


    Public Property ShowPayPeriodOnCheque() As Boolean
        Get
            '---------------------------------
            'Returns ShowPayPeriodOnCheque
            '---------------------------------
            ShowPayPeriodOnCheque = mblnShowPayPeriodOnCheque
        End Get
        Set(ByVal Value As Boolean)
            '---------------------------------
            'Sets ShowPayPeriodOnCheque.
            '---------------------------------
            mblnShowPayPeriodOnCheque = Value

        End Set
    End Property


    ''' <summary>
    ''' Validated against the mgrGXStatic VacationType list, under the same trimming rule as
    ''' PreferredPayCycle.
    ''' </summary>
    Public Property VacationDisplayType() As String
        Get
            '----------------------------------------------
            'Returns VacationDisplayType
            '----------------------------------------------
            VacationDisplayType = mstrVacationDisplayType
        End Get
        Set(ByVal Value As String)
            '------------------------------------------------------------
            'Sets VacationDisplayType.
            '------------------------------------------------------------
            If Value Is Nothing Then
                mstrVacationDisplayType = String.Empty
                Return

            End If

            mstrVacationDisplayType = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' The setter rounds to nine places with Math.Round's default round-half-to-even, so
    ''' 0.0400000004 is stored as 0.040000000 and 0.9999999996 becomes 1.000000000. That last value
    ''' then fails the validator's maximum of 0.999999999.
    ''' </summary>
    Public Property VacationRate1() As Decimal
        Get
            '-------------------------
            'Returns VacationRate1
            '-------------------------
            VacationRate1 = mdecVacationRate1
        End Get
        Set(ByVal Value As Decimal)
            '----------------------------------------------
            'Sets VacationRate1.
            '----------------------------------------------
            mdecVacationRate1 = Math.Round(Value, 9)

        End Set
    End Property

    ''' <summary>
    ''' The validator tests VacationStart1 against the literals 0 and 99 rather than these
    ''' constants, so a change to the range has to be made in both places.
    ''' </summary>
    Friend Const mcintVacationStart1MinValue As Integer = 0
    Friend Const mcintVacationStart1MaxValue As Integer = 99

    ''' <summary>
    ''' No range check happens when the value is set; a value outside 0 to 99 is kept until
    ''' IsValidForInsertUpdateGen rejects it.
    ''' </summary>
    Public Property VacationStart1() As Integer
        Get
            '---------------------------
            'Returns VacationStart1
            '---------------------------
            VacationStart1 = mintVacationStart1
        End Get
        Set(ByVal Value As Integer)
            '--------------------------
            'Sets VacationStart1.
            '--------------------------
            mintVacationStart1 = Value

        End Set
    End Property


    ''' <summary>
    ''' Rounded to nine places in the same way as VacationRate1.
    ''' </summary>
    Public Property VacationRate2() As Decimal
        Get
            '-------------------------
            'Returns VacationRate2
            '-------------------------
            VacationRate2 = mdecVacationRate2
        End Get
        Set(ByVal Value As Decimal)
            '----------------------------------------------
            'Sets VacationRate2.
            '----------------------------------------------
            mdecVacationRate2 = Math.Round(Value, 9)

        End Set
    End Property

    Friend Const mcintVacationStart2MinValue As Integer = 0
    Friend Const mcintVacationStart2MaxValue As Integer = 99

    Public Property VacationStart2() As Integer
        Get
            '---------------------------
            'Returns VacationStart2
            '---------------------------
            VacationStart2 = mintVacationStart2
        End Get
        Set(ByVal Value As Integer)
            '--------------------------
            'Sets VacationStart2.
            '--------------------------
            mintVacationStart2 = Value

        End Set
    End Property


    ''' <summary>
    ''' Rounded to nine places in the same way as VacationRate1.
    ''' </summary>
    Public Property VacationRate3() As Decimal
        Get
            '-------------------------
            'Returns VacationRate3
            '-------------------------
            VacationRate3 = mdecVacationRate3
        End Get
        Set(ByVal Value As Decimal)
            '----------------------------------------------
            'Sets VacationRate3.
            '----------------------------------------------
            mdecVacationRate3 = Math.Round(Value, 9)

        End Set
    End Property

    Friend Const mcintVacationStart3MinValue As Integer = 0
    Friend Const mcintVacationStart3MaxValue As Integer = 99

    Public Property VacationStart3() As Integer
        Get
            '---------------------------
            'Returns VacationStart3
            '---------------------------
            VacationStart3 = mintVacationStart3
        End Get
        Set(ByVal Value As Integer)
            '--------------------------
            'Sets VacationStart3.
            '--------------------------
            mintVacationStart3 = Value

        End Set
    End Property


    ''' <summary>
    ''' Accepts any Date, including the glbConstants.cndtEmptyDate marker, which the validator
    ''' treats as no date.
    ''' </summary>
    Public Property LastTD1IndexDate() As Date
        Get
            '-------------------------------
            'Returns LastTD1IndexDate
            '-------------------------------
            LastTD1IndexDate = mdtmLastTD1IndexDate
        End Get
        Set(ByVal Value As Date)
            '-----------------------------
            'Sets LastTD1IndexDate.
            '-----------------------------
            mdtmLastTD1IndexDate = Value

        End Set
    End Property


    ''' <summary>
    ''' Reading returns Nothing when the field holds the empty-date marker and returns the stored
    ''' date otherwise, so the two properties describe one field.
    ''' </summary>
    Public Property LastTD1IndexDateNullable() As Date?
        'Uses a .NET nullable type to represent a field in the database that accepts empty dates.
        Get
            '---------------------------------------
            'Returns LastTD1IndexDate as a .NET nullable data type.
            '---------------------------------------
            Return If(mdtmLastTD1IndexDate <> glbConstants.cndtEmptyDate, mdtmLastTD1IndexDate, New Date?)

        End Get
        Set(ByVal Value As Date?)
            '---------------------------------------
            'Sets LastTD1IndexDate using a .NET nullable data type.
            '---------------------------------------
            If Value.HasValue Then
                mdtmLastTD1IndexDate = Value.Value
            Else
                ' A null is stored as the marker, so the validator's lower bound of 1 January 1900
                ' is skipped for it.
                mdtmLastTD1IndexDate = glbConstants.cndtEmptyDate
            End If

        End Set
    End Property

    ''' <summary>
    ''' The validator's limit of 16 characters is written as a literal, separate from these
    ''' constants.
    ''' </summary>
    Friend Const mcintAccountNumberMinLength As Integer = 0
    Friend Const mcintAccountNumberMaxLength As Integer = 16

    ''' <summary>
    ''' Non-empty values must also pass CheckAccountNumber, which requires exactly 15 characters.
    ''' </summary>
    Public Property AccountNumber() As String
        Get
            '-----------------------
            'Returns AccountNumber
            '-----------------------
            AccountNumber = mstrAccountNumber
        End Get
        Set(ByVal Value As String)
            '-------------------------------------
            'Sets AccountNumber.
            '-------------------------------------
            If Value Is Nothing Then
                mstrAccountNumber = String.Empty
                Return

            End If

            mstrAccountNumber = Trim(Value)
        End Set
    End Property

    ''' <summary>
    ''' The limits here match the literal 16 used in the validator, and CheckQuebecAccountNumber
    ''' requires exactly 16 characters when the value is non-empty.
    ''' </summary>
    Friend Const mcintQuebecAccountNumberMinLength As Integer = 0
    Friend Const mcintQuebecAccountNumberMaxLength As Integer = 16

    Public Property QuebecAccountNumber() As String
        Get
            '-----------------------------
            'Returns QuebecAccountNumber
            '-----------------------------
            QuebecAccountNumber = mstrQuebecAccountNumber
        End Get
        Set(ByVal Value As String)
            '---------------------------------------------
            'Sets QuebecAccountNumber.
            '---------------------------------------------
            If Value Is Nothing Then
                mstrQuebecAccountNumber = String.Empty
                Return

            End If

            mstrQuebecAccountNumber = Trim(Value)
        End Set
    End Property


    ''' <summary>
    ''' Stored as given, like the two cheque flags above.
    ''' </summary>
    Public Property PrintPayStubOnly() As Boolean
        Get
            '-----------------------------
            'Returns PrintPayStubOnly
            '-----------------------------
            PrintPayStubOnly = mblnPrintPayStubOnly
        End Get
        Set(ByVal Value As Boolean)
            '-----------------------------
            'Sets PrintPayStubOnly.
            '-----------------------------
            mblnPrintPayStubOnly = Value

        End Set
    End Property

    ''' <summary>
    ''' Tests the fields in declaration order and stops at the first failure, so at most one error
    ''' is recorded per call. Each account and contact ID passes through a length test, then a
    ''' required test, then a lookup, and account IDs also pass type and postability tests. These
    ''' run before the code-list, range, date and length tests.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' Len returns 0 for an empty string or Nothing, and a length of 35 or 37 fails here. RowID
        ' and PayrollSettingID have only this test, so an empty value passes for both.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.RowID)), "RowID", "", "")
            Return False
        End If
        If Len(mstrPayrollSettingID) <> 0 And Len(mstrPayrollSettingID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.PayrollSettingID)), "PayrollSettingID", "", "")
            Return False
        End If
        If Len(mstrChequingAccountID) <> 0 And Len(mstrChequingAccountID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.ChequingAccountID)), "ChequingAccountID", "", "")
            Return False
        End If
        ' The length test above lets an empty value through, so this separate test is what makes
        ' the chequing account required.
        If mstrChequingAccountID = String.Empty Then
            glbError.SetError(1067296858, (CInt(menmFields.ChequingAccountID)), "ChequingAccountID", "", "")
            Return False
        End If
        ' The account is loaded here so that its TypeCode and postability can be tested; Nothing
        ' from the lookup means no account has this key.
        Dim objChequingAccount As clsGXAccounts = GetChequingAccount()
        If objChequingAccount Is Nothing Then
            glbError.SetError(888933933, (CInt(menmFields.ChequingAccountID)), "ChequingAccountID", "", "")
            Return False
        End If
        ' InStr looks for the account's TypeCode inside "BR", so a TypeCode of "B" or "R" gives a
        ' position of 1 or 2 and passes, while "L" gives 0 and fails.
        If InStr("BR", objChequingAccount.TypeCode) = 0 Then
            glbError.SetError(1296435713, (CInt(menmFields.ChequingAccountID)), "ChequingAccountID", "", "")
            Return False
        End If
        ' The chequing, HSF and WCB accounts are tested with IsPostable, while the vacation pay
        ' liability and advances accounts are tested with IsUserPostable.
        If objChequingAccount.IsPostable = False Then
            glbError.SetError(7373719, (CInt(menmFields.ChequingAccountID)), "ChequingAccountID", "", "")
            Return False
        End If
        If Len(mstrVacationPayLiabilityAccountID) <> 0 And Len(mstrVacationPayLiabilityAccountID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.VacationPayLiabilityAccountID)), "VacationPayLiabilityAccountID", "", "")
            Return False
        End If
        If mstrVacationPayLiabilityAccountID = String.Empty Then
            glbError.SetError(1067296858, (CInt(menmFields.VacationPayLiabilityAccountID)), "VacationPayLiabilityAccountID", "", "")
            Return False
        End If
        Dim objVacationPayLiabilityAccount As clsGXAccounts = GetVacationPayLiabilityAccount()
        If objVacationPayLiabilityAccount Is Nothing Then
            glbError.SetError(888933933, (CInt(menmFields.VacationPayLiabilityAccountID)), "VacationPayLiabilityAccountID", "", "")
            Return False
        End If
        ' Only a TypeCode of "L" is found in the one-letter string "L".
        If InStr("L", objVacationPayLiabilityAccount.TypeCode) = 0 Then
            glbError.SetError(1296435713, (CInt(menmFields.VacationPayLiabilityAccountID)), "VacationPayLiabilityAccountID", "", "")
            Return False
        End If
        ' Uses IsUserPostable, unlike the chequing account test.
        If objVacationPayLiabilityAccount.IsUserPostable = False Then
            glbError.SetError(7373719, (CInt(menmFields.VacationPayLiabilityAccountID)), "VacationPayLiabilityAccountID", "", "")
            Return False
        End If
        If Len(mstrAdvancesAccountID) <> 0 And Len(mstrAdvancesAccountID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.AdvancesAccountID)), "AdvancesAccountID", "", "")
            Return False
        End If
        If mstrAdvancesAccountID = String.Empty Then
            glbError.SetError(1067296858, (CInt(menmFields.AdvancesAccountID)), "AdvancesAccountID", "", "")
            Return False
        End If
        Dim objAdvancesAccount As clsGXAccounts = GetAdvancesAccount()
        If objAdvancesAccount Is Nothing Then
            glbError.SetError(888933933, (CInt(menmFields.AdvancesAccountID)), "AdvancesAccountID", "", "")
            Return False
        End If
        ' Only TypeCode "A" passes for the advances account.
        If InStr("A", objAdvancesAccount.TypeCode) = 0 Then
            glbError.SetError(1296435713, (CInt(menmFields.AdvancesAccountID)), "AdvancesAccountID", "", "")
            Return False
        End If
        If objAdvancesAccount.IsUserPostable = False Then
            glbError.SetError(7373719, (CInt(menmFields.AdvancesAccountID)), "AdvancesAccountID", "", "")
            Return False
        End If
        If Len(mstrHSFAccountID) <> 0 And Len(mstrHSFAccountID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.HSFAccountID)), "HSFAccountID", "", "")
            Return False
        End If
        If mstrHSFAccountID = String.Empty Then
            glbError.SetError(1067296858, (CInt(menmFields.HSFAccountID)), "HSFAccountID", "", "")
            Return False
        End If
        Dim objHSFAccount As clsGXAccounts = GetHSFAccount()
        If objHSFAccount Is Nothing Then
            glbError.SetError(888933933, (CInt(menmFields.HSFAccountID)), "HSFAccountID", "", "")
            Return False
        End If
        ' The HSF and WCB accounts both require TypeCode "E".
        If InStr("E", objHSFAccount.TypeCode) = 0 Then
            glbError.SetError(1296435713, (CInt(menmFields.HSFAccountID)), "HSFAccountID", "", "")
            Return False
        End If
        If objHSFAccount.IsPostable = False Then
            glbError.SetError(7373719, (CInt(menmFields.HSFAccountID)), "HSFAccountID", "", "")
            Return False
        End If
        If Len(mstrWCBAccountID) <> 0 And Len(mstrWCBAccountID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.WCBAccountID)), "WCBAccountID", "", "")
            Return False
        End If
        If mstrWCBAccountID = String.Empty Then
            glbError.SetError(1067296858, (CInt(menmFields.WCBAccountID)), "WCBAccountID", "", "")
            Return False
        End If
        Dim objWCBAccount As clsGXAccounts = GetWCBAccount()
        If objWCBAccount Is Nothing Then
            glbError.SetError(888933933, (CInt(menmFields.WCBAccountID)), "WCBAccountID", "", "")
            Return False
        End If
        ' Same type rule as the HSF account.
        If InStr("E", objWCBAccount.TypeCode) = 0 Then
            glbError.SetError(1296435713, (CInt(menmFields.WCBAccountID)), "WCBAccountID", "", "")
            Return False
        End If
        If objWCBAccount.IsPostable = False Then
            glbError.SetError(7373719, (CInt(menmFields.WCBAccountID)), "WCBAccountID", "", "")
            Return False
        End If
        If Len(mstrCRARemittanceContactID) <> 0 And Len(mstrCRARemittanceContactID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.CRARemittanceContactID)), "CRARemittanceContactID", "", "")
            Return False
        End If
        If mstrCRARemittanceContactID = String.Empty Then
            glbError.SetError(1067296858, (CInt(menmFields.CRARemittanceContactID)), "CRARemittanceContactID", "", "")
            Return False
        End If
        ' Contacts are only checked for existence: the returned object is compared with Nothing
        ' and not kept.
        If GetCRARemittanceContact() Is Nothing Then
            glbError.SetError(888933933, (CInt(menmFields.CRARemittanceContactID)), "CRARemittanceContactID", "", "")
            Return False
        End If
        If Len(mstrQuebecRemittanceContactID) <> 0 And Len(mstrQuebecRemittanceContactID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.QuebecRemittanceContactID)), "QuebecRemittanceContactID", "", "")
            Return False
        End If
        If mstrQuebecRemittanceContactID = String.Empty Then
            glbError.SetError(1067296858, (CInt(menmFields.QuebecRemittanceContactID)), "QuebecRemittanceContactID", "", "")
            Return False
        End If
        If GetQuebecRemittanceContact() Is Nothing Then
            glbError.SetError(888933933, (CInt(menmFields.QuebecRemittanceContactID)), "QuebecRemittanceContactID", "", "")
            Return False
        End If
        If Len(mstrWCBRemittanceContactID) <> 0 And Len(mstrWCBRemittanceContactID) <> 36 Then
            glbError.SetError(-1175107497, (CInt(menmFields.WCBRemittanceContactID)), "WCBRemittanceContactID", "", "")
            Return False
        End If
        If mstrWCBRemittanceContactID = String.Empty Then
            glbError.SetError(1067296858, (CInt(menmFields.WCBRemittanceContactID)), "WCBRemittanceContactID", "", "")
            Return False
        End If
        If GetWCBRemittanceContact() Is Nothing Then
            glbError.SetError(888933933, (CInt(menmFields.WCBRemittanceContactID)), "WCBRemittanceContactID", "", "")
            Return False
        End If
        ' The integer frequency must be a code in the RemittanceCRA list, and the WCB frequency
        ' below is tested against RemittanceWCB.
        If mgrGXStatic.StExists(mgrGXStatic.genmIStatic.RemittanceCRA, mintRemittanceFrequency) = False Then
            glbError.SetError(-1443298289, (CInt(menmFields.RemittanceFrequency)), "RemittanceFrequency", "", "")
            Return False
        End If
        If mgrGXStatic.StExists(mgrGXStatic.genmIStatic.RemittanceWCB, mintWCBRemittanceFrequency) = False Then
            glbError.SetError(-1443298289, (CInt(menmFields.WCBRemittanceFrequency)), "WCBRemittanceFrequency", "", "")
            Return False
        End If
        ' String codes go through the string overload of StExists, with the genmSStatic lists
        ' PayCycle and VacationType.
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PayCycle, mstrPreferredPayCycle) = False Then
            glbError.SetError(-1443298289, (CInt(menmFields.PreferredPayCycle)), "PreferredPayCycle", "", "")
            Return False
        End If
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.VacationType, mstrVacationDisplayType) = False Then
            glbError.SetError(-1443298289, (CInt(menmFields.VacationDisplayType)), "VacationDisplayType", "", "")
            Return False
        End If
        ' The range runs from 0 to 0.999999999 inclusive, so 0 passes this test and 1 fails. The
        ' bounds are passed as text so that the error can show them.
        If mdecVacationRate1 < mcdecVacationRate1MinValue Or mdecVacationRate1 > mcdecVacationRate1MaxValue Then
            glbError.SetError(-272612277, (CInt(menmFields.VacationRate1)), "VacationRate1", (mcdecVacationRate1MinValue).ToString(), (mcdecVacationRate1MaxValue).ToString())
            Return False
        End If
        If mdecVacationRate2 < mcdecVacationRate2MinValue Or mdecVacationRate2 > mcdecVacationRate2MaxValue Then
            glbError.SetError(-272612277, (CInt(menmFields.VacationRate2)), "VacationRate2", (mcdecVacationRate2MinValue).ToString(), (mcdecVacationRate2MaxValue).ToString())
            Return False
        End If
        If mdecVacationRate3 < mcdecVacationRate3MinValue Or mdecVacationRate3 > mcdecVacationRate3MaxValue Then
            glbError.SetError(-272612277, (CInt(menmFields.VacationRate3)), "VacationRate3", (mcdecVacationRate3MinValue).ToString(), (mcdecVacationRate3MaxValue).ToString())
            Return False
        End If
        ' The bounds 0 and 99 are inclusive, so 99 passes and 100 fails.
        If mintVacationStart1 < 0 Or mintVacationStart1 > 99 Then
            glbError.SetError(-272612277, (CInt(menmFields.VacationStart1)), "VacationStart1", 0.ToString(), (99).ToString())
            Return False
        End If
        If mintVacationStart2 < 0 Or mintVacationStart2 > 99 Then
            glbError.SetError(-272612277, (CInt(menmFields.VacationStart2)), "VacationStart2", 0.ToString(), (99).ToString())
            Return False
        End If
        If mintVacationStart3 < 0 Or mintVacationStart3 > 99 Then
            glbError.SetError(-272612277, (CInt(menmFields.VacationStart3)), "VacationStart3", 0.ToString(), (99).ToString())
            Return False
        End If
        ' A date equal to the empty-date marker is always accepted. Any other date must be on or
        ' after 1 January 1900, so 31 December 1899 fails.
        If mdtmLastTD1IndexDate <> glbConstants.cndtEmptyDate AndAlso mdtmLastTD1IndexDate < New Date(1900, 1, 1) Then
            glbError.SetError(-336118012, (CInt(menmFields.LastTD1IndexDate)), "LastTD1IndexDate", "", "")
            Return False
        End If
        ' A 16-character federal number passes this test but is then rejected by
        ' CheckAccountNumber's exact-length test of 15 when IsValidForInsert or
        ' IsValidForUpdate(Integer) runs.
        If Len(mstrAccountNumber) > 16 Then
            glbError.SetError(1183093767, (CInt(menmFields.AccountNumber)), "AccountNumber", "", "")
            Return False
        End If
        If Len(mstrAccountNumber) < 0 Then
            glbError.SetError(-474765871, (CInt(menmFields.AccountNumber)), "AccountNumber", "", "")
            Return False
        End If
        If Len(mstrQuebecAccountNumber) > 16 Then
            glbError.SetError(1183093767, (CInt(menmFields.QuebecAccountNumber)), "QuebecAccountNumber", "", "")
            Return False
        End If
        If Len(mstrQuebecAccountNumber) < 0 Then
            glbError.SetError(-474765871, (CInt(menmFields.QuebecAccountNumber)), "QuebecAccountNumber", "", "")
            Return False
        End If
        ' Reached only after every test above has passed, and no error is set on this path.
        Return True
    End Function


    ''' <summary>
    ''' Only checks that a stored record with this PayrollSettingID exists, using the four-argument
    ''' SetError overload, which carries no field number.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If prvGXPayrollSettings.Exists(mstrPayrollSettingID) = False Then
            glbError.SetError(-1498521962, "", "", "")
            Return False
        End If
        Return True
    End Function


    Public Function GetChequingAccount() As MELRAREN.clsGXAccounts
        '-----------------------------------------------------
        'Returns the related clsGXAccounts object based 
        'on the value of ChequingAccountID.  This procedure returns 
        'Nothing when ChequingAccountID has no value or when the 
        'PK passed into prvGXAccounts.GetByKey cannot be found.
        '-----------------------------------------------------
        If mstrChequingAccountID = String.Empty Then
            GetChequingAccount = Nothing
        Else
            ' The lookup's result is returned unchanged, and the validator reads a Nothing from
            ' here as an account that does not exist.
            GetChequingAccount = prvGXAccounts.GetByKey(mstrChequingAccountID)
        End If

    End Function


    Public Function GetVacationPayLiabilityAccount() As MELRAREN.clsGXAccounts
        '------------------------------------------------------------------
        'Returns the related clsGXAccounts object based 
        'on the value of VacationPayLiabilityAccountID.  This procedure returns 
        'Nothing when VacationPayLiabilityAccountID has no value or when the 
        'PK passed into prvGXAccounts.GetByKey cannot be found.
        '------------------------------------------------------------------
        If mstrVacationPayLiabilityAccountID = String.Empty Then
            GetVacationPayLiabilityAccount = Nothing
        Else
            GetVacationPayLiabilityAccount = prvGXAccounts.GetByKey(mstrVacationPayLiabilityAccountID)
        End If

    End Function


    Public Function GetAdvancesAccount() As MELRAREN.clsGXAccounts
        '----------------------------------------------------
        'Returns the related clsGXAccounts object based 
        'on the value of AdvancesAccountID.  This procedure returns 
        'Nothing when AdvancesAccountID has no value or when the 
        'PK passed into prvGXAccounts.GetByKey cannot be found.
        '----------------------------------------------------
        If mstrAdvancesAccountID = String.Empty Then
            GetAdvancesAccount = Nothing
        Else
            GetAdvancesAccount = prvGXAccounts.GetByKey(mstrAdvancesAccountID)
        End If

    End Function


    Public Function GetHSFAccount() As MELRAREN.clsGXAccounts
        '----------------------------------------------
        'Returns the related clsGXAccounts object based 
        'on the value of HSFAccountID.  This procedure returns 
        'Nothing when HSFAccountID has no value or when the 
        'PK passed into prvGXAccounts.GetByKey cannot be found.
        '----------------------------------------------
        If mstrHSFAccountID = String.Empty Then
            GetHSFAccount = Nothing
        Else
            GetHSFAccount = prvGXAccounts.GetByKey(mstrHSFAccountID)
        End If

    End Function


    Public Function GetWCBAccount() As MELRAREN.clsGXAccounts
        '----------------------------------------------
        'Returns the related clsGXAccounts object based 
        'on the value of WCBAccountID.  This procedure returns 
        'Nothing when WCBAccountID has no value or when the 
        'PK passed into prvGXAccounts.GetByKey cannot be found.
        '----------------------------------------------
        If mstrWCBAccountID = String.Empty Then
            GetWCBAccount = Nothing
        Else
            GetWCBAccount = prvGXAccounts.GetByKey(mstrWCBAccountID)
        End If

    End Function


    Public Function GetCRARemittanceContact() As MELRAREN.clsGXContacts
        '-----------------------------------------------------------
        'Returns the related clsGXContacts object based 
        'on the value of CRARemittanceContactID.  This procedure returns 
        'Nothing when CRARemittanceContactID has no value or when the 
        'PK passed into prvGXContacts.GetByKey cannot be found.
        '-----------------------------------------------------------
        If mstrCRARemittanceContactID = String.Empty Then
            GetCRARemittanceContact = Nothing
        Else
            GetCRARemittanceContact = prvGXContacts.GetByKey(mstrCRARemittanceContactID)
        End If

    End Function


    Public Function GetQuebecRemittanceContact() As MELRAREN.clsGXContacts
        '---------------------------------------------------------------
        'Returns the related clsGXContacts object based 
        'on the value of QuebecRemittanceContactID.  This procedure returns 
        'Nothing when QuebecRemittanceContactID has no value or when the 
        'PK passed into prvGXContacts.GetByKey cannot be found.
        '---------------------------------------------------------------
        If mstrQuebecRemittanceContactID = String.Empty Then
            GetQuebecRemittanceContact = Nothing
        Else
            GetQuebecRemittanceContact = prvGXContacts.GetByKey(mstrQuebecRemittanceContactID)
        End If

    End Function


    Public Function GetWCBRemittanceContact() As MELRAREN.clsGXContacts
        '-----------------------------------------------------------
        'Returns the related clsGXContacts object based 
        'on the value of WCBRemittanceContactID.  This procedure returns 
        'Nothing when WCBRemittanceContactID has no value or when the 
        'PK passed into prvGXContacts.GetByKey cannot be found.
        '-----------------------------------------------------------
        If mstrWCBRemittanceContactID = String.Empty Then
            GetWCBRemittanceContact = Nothing
        Else
            GetWCBRemittanceContact = prvGXContacts.GetByKey(mstrWCBRemittanceContactID)
        End If

    End Function


    ''' <summary>
    ''' Returns PayrollSettingID rather than RowID, matching the key used by the delete check.
    ''' </summary>
    Public Function GetListKey() As String
        '----------------------------------------
        'Returns the object's primary key.
        '----------------------------------------
        Return mstrPayrollSettingID
    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Every field is a string, number, Boolean or Date, so
    ''' changing a property on the copy does not change the original.
    ''' </summary>
    Public Function Clone() As clsGXPayrollSettings
        '-----------------------------------
        'Returns a copy of the current object.
        '-----------------------------------
        Clone = CType(MyClass.MemberwiseClone(), clsGXPayrollSettings)

    End Function

    ''' <summary>
    ''' Builds a complete record from arguments in field order. RowID and PayrollSettingID are not
    ''' parameters.
    ''' </summary>
    Public Sub New(ByVal strChequingAccountID As String, ByVal strVacationPayLiabilityAccountID As String, ByVal strAdvancesAccountID As String, ByVal strHSFAccountID As String, ByVal strWCBAccountID As String, ByVal strCRARemittanceContactID As String, ByVal strQuebecRemittanceContactID As String, ByVal strWCBRemittanceContactID As String, ByVal intRemittanceFrequency As Integer, ByVal intWCBRemittanceFrequency As Integer, ByVal strPreferredPayCycle As String, ByVal blnShowEmployeeNumberOnCheque As Boolean, ByVal blnShowPayPeriodOnCheque As Boolean, ByVal strVacationDisplayType As String, ByVal decVacationRate1 As Decimal, ByVal decVacationRate2 As Decimal, ByVal decVacationRate3 As Decimal, ByVal intVacationStart1 As Integer, ByVal intVacationStart2 As Integer, ByVal intVacationStart3 As Integer, ByVal dtmLastTD1IndexDate As Date, ByVal strAccountNumber As String, ByVal strQuebecAccountNumber As String, ByVal blnPrintPayStubOnly As Boolean)
        '-----------------------------------------------------------------
        'Creates and returns a new clsGXPayrollSettings object.
        '-----------------------------------------------------------------
        'Initialize string variables to their base values.
        mstrRowID = String.Empty
        ' RowID and PayrollSettingID keep the empty string set here, and every other field set in
        ' this block is overwritten by an argument below.
        mstrPayrollSettingID = String.Empty
        mstrChequingAccountID = String.Empty
        mstrVacationPayLiabilityAccountID = String.Empty
        mstrAdvancesAccountID = String.Empty
        mstrHSFAccountID = String.Empty
        mstrWCBAccountID = String.Empty
        mstrCRARemittanceContactID = String.Empty
        mstrQuebecRemittanceContactID = String.Empty
        mstrWCBRemittanceContactID = String.Empty
        mdtmLastTD1IndexDate = Nothing
        mstrAccountNumber = String.Empty
        mstrQuebecAccountNumber = String.Empty
        ' Arguments go straight into the fields, not through the setters, so they are not trimmed,
        ' not rounded, and a Nothing argument is stored as Nothing. In VB, a Nothing string still
        ' compares equal to String.Empty and has a Len of 0, so the validator treats it as empty.
        mstrChequingAccountID = strChequingAccountID
        mstrVacationPayLiabilityAccountID = strVacationPayLiabilityAccountID
        mstrAdvancesAccountID = strAdvancesAccountID
        mstrHSFAccountID = strHSFAccountID
        mstrWCBAccountID = strWCBAccountID
        mstrCRARemittanceContactID = strCRARemittanceContactID
        mstrQuebecRemittanceContactID = strQuebecRemittanceContactID
        mstrWCBRemittanceContactID = strWCBRemittanceContactID
        mintRemittanceFrequency = intRemittanceFrequency
        mintWCBRemittanceFrequency = intWCBRemittanceFrequency
        mstrPreferredPayCycle = strPreferredPayCycle
        mblnShowEmployeeNumberOnCheque = blnShowEmployeeNumberOnCheque
        mblnShowPayPeriodOnCheque = blnShowPayPeriodOnCheque
        mstrVacationDisplayType = strVacationDisplayType
        ' A rate such as 0.0400000004 keeps all its digits here, because the nine-place rounding
        ' happens only in the property setters.
        mdecVacationRate1 = decVacationRate1
        mdecVacationRate2 = decVacationRate2
        mdecVacationRate3 = decVacationRate3
        mintVacationStart1 = intVacationStart1
        mintVacationStart2 = intVacationStart2
        mintVacationStart3 = intVacationStart3
        ' The date is stored as given, and the validator accepts it only if it equals the
        ' empty-date marker or falls on or after 1 January 1900.
        mdtmLastTD1IndexDate = dtmLastTD1IndexDate
        mstrAccountNumber = strAccountNumber
        mstrQuebecAccountNumber = strQuebecAccountNumber
        mblnPrintPayStubOnly = blnPrintPayStubOnly

    End Sub


    ''' <summary>
    ''' Number and Boolean fields keep their defaults of 0 and False. PreferredPayCycle and
    ''' VacationDisplayType are not set here and stay Nothing until their properties are assigned.
    ''' </summary>
    Public Sub New()
        '-------------------------------------------------------------------
        'Creates and returns a new clsGXPayrollSettings object with string
        'variables set to their base values.
        '-------------------------------------------------------------------
        'Initialize certain string variables that cannot have Nothing values.
        mstrRowID = String.Empty
        mstrPayrollSettingID = String.Empty
        mstrChequingAccountID = String.Empty
        mstrVacationPayLiabilityAccountID = String.Empty
        mstrAdvancesAccountID = String.Empty
        mstrHSFAccountID = String.Empty
        mstrWCBAccountID = String.Empty
        mstrCRARemittanceContactID = String.Empty
        mstrQuebecRemittanceContactID = String.Empty
        mstrWCBRemittanceContactID = String.Empty
        ' Assigning Nothing to a Date gives the minimum Date value (1 January 0001). The validator
        ' compares that value with glbConstants.cndtEmptyDate.
        mdtmLastTD1IndexDate = Nothing
        mstrAccountNumber = String.Empty
        mstrQuebecAccountNumber = String.Empty

    End Sub


    ''' <summary>
    ''' Runs the general field checks, then the tier ordering check, then the federal and Quebec
    ''' account number formats, and returns False at the first failure.
    ''' </summary>
    Public Function IsValidForInsert(ByVal intNumRatesUsed As Integer) As Boolean

        If IsValidForInsertUpdateGen() = False Then
            Return False
        End If
        ' A count of -1 skips the tier ordering check, while any other count is passed to
        ' ValidateVacationRates.
        If intNumRatesUsed <> -1 Then
            If ValidateVacationRates(intNumRatesUsed) = False Then
                Return False
            End If
        End If
        ' The account number format checks run only in the Integer-taking insert and update
        ' validators, not in the parameterless IsValidForUpdate.
        If CheckAccountNumber() = False Then
            Return False
        End If
        If CheckQuebecAccountNumber() = False Then
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Runs the same steps in the same order as IsValidForInsert.
    ''' </summary>
    Public Function IsValidForUpdate(ByVal intNumRatesUsed As Integer) As Boolean

        If IsValidForInsertUpdateGen() = False Then
            Return False
        End If
        If intNumRatesUsed <> -1 Then
            If ValidateVacationRates(intNumRatesUsed) = False Then
                Return False
            End If
        End If
        If CheckAccountNumber() = False Then
            Return False
        End If
        If CheckQuebecAccountNumber() = False Then
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Runs only IsValidForInsertUpdateGen, without the tier ordering and account number format
    ''' checks.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean

        If IsValidForInsertUpdateGen() = False Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' Delegates to IsValidForDeleteGen, which only checks that a record with this PayrollSettingID
    ''' exists.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        If IsValidForDeleteGen() = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Each rate must be a fraction from 0 up to 0.999999999. The nine decimal places match the
    ''' rounding done in the rate setters.
    ''' </summary>
    Friend Const mcdecVacationRate1MinValue As Decimal = 0D
    Friend Const mcdecVacationRate1MaxValue As Decimal = 0.999999999D

    Friend Const mcdecVacationRate2MinValue As Decimal = 0D
    Friend Const mcdecVacationRate2MaxValue As Decimal = 0.999999999D

    Friend Const mcdecVacationRate3MinValue As Decimal = 0D
    Friend Const mcdecVacationRate3MaxValue As Decimal = 0.999999999D


    ''' <summary>
    ''' The count says how many tiers are in use. For that many tiers, rates and starting values
    ''' must rise strictly, VacationRate1 must be above 0 and VacationStart1 must not be negative.
    ''' </summary>
    Public Function ValidateVacationRates(ByVal iNumRatesUsed As Integer) As Boolean
        '------------------------------------------------------------------------------------
        'Validates the vacation rates according to the number of rates used.
        '------------------------------------------------------------------------------------
        If iNumRatesUsed = 3 Then
            ' For example, rates 0.04, 0.06, 0.08 with starts 0, 5, 10 pass. Starts 0, 5, 5 fail
            ' because VacationStart3 is not greater than VacationStart2, and rates 0.04, 0.04,
            ' 0.08 fail because two rates are equal.
            If (VacationRate3 <= VacationRate2) Or (VacationStart3 <= VacationStart2) Or
                (VacationRate2 <= VacationRate1) Or (VacationStart2 <= VacationStart1) Or
                (VacationRate1 <= 0) Or (VacationStart1 < 0) Then
                ' Every ordering failure is reported against the VacationRate1 field, whichever
                ' tier broke the rule.
                glbError.SetError(2030397064, (CInt(menmFields.VacationRate1)), "", "", "")
                Return False
            End If
        ElseIf iNumRatesUsed = 2 Then
            ' With two tiers, the third rate and start are not examined, so leftover values there
            ' do not matter.
            If (VacationRate2 <= VacationRate1) Or (VacationStart2 <= VacationStart1) Or
                (VacationRate1 <= 0) Or (VacationStart1 < 0) Then
                glbError.SetError(2030397064, (CInt(menmFields.VacationRate1)), "", "", "")
                Return False
            End If
        ElseIf iNumRatesUsed = 1 Then
            ' With one tier, only a positive first rate and a non-negative first start are
            ' required, so rate 0 fails and start 0 passes.
            If (VacationRate1 <= 0) Or (VacationStart1 < 0) Then
                glbError.SetError(2030397064, (CInt(menmFields.VacationRate1)), "", "", "")
                Return False
            End If
        End If

        ' Any count other than 1, 2 or 3, such as 0, reaches this line and returns True without
        ' testing the tiers.
        Return True

    End Function




    ''' <summary>
    ''' An empty federal account number is accepted. Otherwise it must be exactly 15 characters:
    ''' nine digits, the letters "RP" at positions 9 and 10, then four digits, for example
    ''' 123456789RP0001. No check digit is tested here, and every failure
    ''' reports the same error code.
    ''' </summary>
    Private Function CheckAccountNumber() As Boolean

        ' The length is tested first, so the Substring calls below always have 15 characters to
        ' read and cannot go out of range.
        If AccountNumber <> String.Empty Then
            If AccountNumber.Length <> 15 Then
                glbError.SetError(-1079655898, CInt(menmFields.AccountNumber), "", "", "")
                Return False
            End If
            ' Each # in a Like pattern matches exactly one digit, so "12345678X" fails here.
            If Not AccountNumber.Substring(0, 9) Like "#########" Then
                glbError.SetError(-1079655898, CInt(menmFields.AccountNumber), "", "", "")
                Return False
            End If
            ' Characters 9 and 10 (zero-based) must be exactly "RP".
            If AccountNumber.Substring(9, 2) <> "RP" Then
                glbError.SetError(-1079655898, CInt(menmFields.AccountNumber), "", "", "")
                Return False
            End If
            ' The last four characters must all be digits, so "123456789RP00A1" fails.
            If Not AccountNumber.Substring(11, 4) Like "####" Then
                glbError.SetError(-1079655898, CInt(menmFields.AccountNumber), "", "", "")
                Return False

            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' An empty Quebec account number is accepted. Otherwise it must be exactly 16 characters: ten
    ''' digits, the letters "RS" at positions 10 and 11, then four more
    ''' digits. The tenth character must also equal the check digit computed from the first
    ''' nine.
    ''' </summary>
    Private Function CheckQuebecAccountNumber() As Boolean

        ' The exact length of 16 is tested first, so the Substring calls and the checksum that
        ' follow cannot read past the end.
        If QuebecAccountNumber <> String.Empty Then
            If QuebecAccountNumber.Length <> 16 Then
                glbError.SetError(-831607781, CInt(menmFields.QuebecAccountNumber), "", "", "")
                Return False
            End If
            ' All of the first ten characters must be digits, including the check digit at
            ' position 9, so the CInt conversions in the checksum and below cannot fail on a
            ' letter.
            If Not QuebecAccountNumber.Substring(0, 10) Like "##########" Then
                glbError.SetError(-831607781, CInt(menmFields.QuebecAccountNumber), "", "", "")
                Return False
            End If
            ' Characters 10 and 11 (zero-based) must be exactly "RS".
            If QuebecAccountNumber.Substring(10, 2) <> "RS" Then
                glbError.SetError(-831607781, CInt(menmFields.QuebecAccountNumber), "", "", "")
                Return False
            End If
            ' The last four characters must be digits.
            If Not QuebecAccountNumber.Substring(12, 4) Like "####" Then
                glbError.SetError(-831607781, CInt(menmFields.QuebecAccountNumber), "", "", "")

                Return False
            End If
            ' The check digit is compared only after the format checks pass, so the character at
            ' position 9 has already been checked as a digit with the rest of the first ten. A
            ' mismatch reports its own error code, separate from the format error code used above.
            If GetQuebecChecksum(QuebecAccountNumber.Substring(0, 9)) <> CInt(QuebecAccountNumber.Substring(9, 1)) Then
                ' For example, first nine digits 123456789 give a checksum of 2, so
                ' "1234567892RS0001" passes and "1234567893RS0001" fails with this error.
                glbError.SetError(-343230515, CInt(menmFields.QuebecAccountNumber), "", "", "")
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Multiplies the nine digits in turn by 4, 3, 2, 7, 6, 5, 4, 3, 2 and adds the products. The
    ''' argument must be at least nine digit characters, because CInt cannot convert a non-digit and
    ''' Substring fails on a shorter string.
    ''' </summary>
    Private Function GetQuebecChecksum(ByVal strAcountNumber As String) As Integer
        Dim intTotal As Integer = 0

        intTotal += CInt(strAcountNumber.Substring(0, 1)) * 4
        intTotal += CInt(strAcountNumber.Substring(1, 1)) * 3
        intTotal += CInt(strAcountNumber.Substring(2, 1)) * 2

        intTotal += CInt(strAcountNumber.Substring(3, 1)) * 7
        intTotal += CInt(strAcountNumber.Substring(4, 1)) * 6
        intTotal += CInt(strAcountNumber.Substring(5, 1)) * 5
        intTotal += CInt(strAcountNumber.Substring(6, 1)) * 4
        intTotal += CInt(strAcountNumber.Substring(7, 1)) * 3
        intTotal += CInt(strAcountNumber.Substring(8, 1)) * 2

        ' The remainder is from 0 to 10. A remainder of 0 gives 1, a remainder of 1 gives 0, and a
        ' remainder r from 2 to 10 gives 11 − r, which lies from 9 down to 1, so the result is
        ' always a single digit that can be compared with one character.
        intTotal = intTotal Mod 11
        If intTotal = 0 Then
            Return 1
        ElseIf intTotal = 1 Then
            Return 0
        Else
            ' For 123456789 the products are 4, 6, 6, 28, 30, 30, 28, 24 and 18. They sum to 174,
            ' and 174 Mod 11 is 9, so this returns 11 − 9 = 2.
            Return 11 - intTotal
        End If
    End Function
End Class
