' Holds one contact record (names, address, phone numbers, credit limit, activity flags, default
' income and expense accounts, and language) and validates it before insert, update or delete.
' String setters turn Nothing into empty text and trim it, so the length checks measure what is
' stored. Insert and update run CheckRequired, then CheckCreditLimit, then the general chain in
' IsValidForInsertUpdateGen; each stops at the first failure, records it through SetError and
' returns False. Delete requires that the contact exists and that none of the checked tables
' references its ContactID. Balance data is loaded lazily and feeds the picker and drop-down
' properties, while ListName drives display, ToString and sorting.
Partial Friend Class clsGXContacts
    Implements IComparable, IComparable(Of clsGXContacts)

#Region " Public Properties "

    Protected mstrRowID As String = String.Empty
    Public Property RowID() As String
        Get
            Return Me.mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes empty and surrounding whitespace is removed, so later length and
            ' empty-string checks see the trimmed value. Every string property setter below
            ' repeats this pattern.
            If Value Is Nothing Then Value = String.Empty
            Me.mstrRowID = Value.Trim
        End Set
    End Property

    Protected mstrContactID As String = String.Empty
    Public Property ContactID() As String
        Get
            Return Me.mstrContactID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrContactID = Value.Trim
        End Set
    End Property

    Protected mstrFirstName As String = String.Empty
    Public Property FirstName() As String
        Get
            Return Me.mstrFirstName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrFirstName = Value.Trim
        End Set
    End Property

    Protected mstrLastName As String = String.Empty
    Public Property LastName() As String
        Get
            Return Me.mstrLastName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrLastName = Value.Trim
        End Set
    End Property

    Protected mstrCompanyName As String = String.Empty
    Public Property CompanyName() As String
        Get
            Return Me.mstrCompanyName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrCompanyName = Value.Trim
        End Set
    End Property

    Protected mstrChequeDisplayName As String = String.Empty
    Public Property ChequeDisplayName() As String
        Get
            Return Me.mstrChequeDisplayName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrChequeDisplayName = Value.Trim
        End Set
    End Property

    Protected mstrAddress1 As String = String.Empty
    Public Property Address1() As String
        Get
            Return Me.mstrAddress1
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrAddress1 = Value.Trim
        End Set
    End Property

    Protected mstrAddress2 As String = String.Empty
    Public Property Address2() As String
        Get
            Return Me.mstrAddress2
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrAddress2 = Value.Trim
        End Set
    End Property

    Protected mstrCity As String = String.Empty
    Public Property City() As String
        Get
            Return Me.mstrCity
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrCity = Value.Trim
        End Set
    End Property

    Protected mstrProvince As String = String.Empty
    Public Property Province() As String
        Get
            Return Me.mstrProvince
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrProvince = Value.Trim
        End Set
    End Property

    Protected mstrPostalCode As String = String.Empty
    Public Property PostalCode() As String
        Get
            Return Me.mstrPostalCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrPostalCode = Value.Trim
        End Set
    End Property

    Protected mstrPhoneNumber As String = String.Empty
    Public Property PhoneNumber() As String
        Get
            Return Me.mstrPhoneNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrPhoneNumber = Value.Trim
        End Set
    End Property

    Protected mstrCellPhoneNumber As String = String.Empty
    Public Property CellPhoneNumber() As String
        Get
            Return Me.mstrCellPhoneNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrCellPhoneNumber = Value.Trim
        End Set
    End Property

    Protected mstrFaxNumber As String = String.Empty
    Public Property FaxNumber() As String
        Get
            Return Me.mstrFaxNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrFaxNumber = Value.Trim
        End Set
    End Property

    Protected mstrEMail As String = String.Empty
    Public Property EMail() As String
        Get
            Return Me.mstrEMail
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrEMail = Value.Trim
        End Set
    End Property

    Protected mstrContactName As String = String.Empty
    Public Property ContactName() As String
        Get
            Return Me.mstrContactName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrContactName = Value.Trim
        End Set
    End Property

    Protected mstrNotes As String = String.Empty
    Public Property Notes() As String
        Get
            Return Me.mstrNotes
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrNotes = Value.Trim
        End Set
    End Property

    Protected mdecCreditLimit As Decimal
    Public Property CreditLimit() As Decimal
        Get
            Return mdecCreditLimit
        End Get
        Set(ByVal Value As Decimal)
            ' Keeps four decimal places using Math.Round's default round-half-to-even rule. For
            ' example, 1.23455 becomes 1.2346 and 1.23445 becomes 1.2344. Validation later passes
            ' this rounded value to utlCmn.CheckDecimals with 2.
            mdecCreditLimit = Math.Round(Value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Starts at Date's default value. The nullable wrapper below treats cndtEmptyDate, not this
    ''' default, as "no date".
    ''' </summary>
    Protected mdtmLastReceivablesStatementDate As Date = Nothing
    Public Property LastReceivablesStatementDate() As Date
        Get
            Return Me.mdtmLastReceivablesStatementDate
        End Get
        Set(ByVal Value As Date)
            Me.mdtmLastReceivablesStatementDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps cndtEmptyDate to and from Nothing, so callers of the Nullable form see no value where
    ''' the plain Date property holds cndtEmptyDate. Setting Nothing stores cndtEmptyDate.
    ''' </summary>
    Public Property LastReceivablesStatementDateNullable() As Nullable(Of DateTime)
        Get
            If mdtmLastReceivablesStatementDate <> cndtEmptyDate Then
                Return Me.mdtmLastReceivablesStatementDate
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue Then
                Me.mdtmLastReceivablesStatementDate = Value.Value
            Else
                Me.mdtmLastReceivablesStatementDate = cndtEmptyDate
            End If
        End Set
    End Property

    Protected mblnIsActiveCustomer As Boolean
    Public Property IsActiveCustomer() As Boolean
        Get
            Return Me.mblnIsActiveCustomer
        End Get
        Set(ByVal Value As Boolean)
            Me.mblnIsActiveCustomer = Value
        End Set
    End Property

    Protected mblnIsActiveSupplier As Boolean
    Public Property IsActiveSupplier() As Boolean
        Get
            Return Me.mblnIsActiveSupplier
        End Get
        Set(ByVal Value As Boolean)
            Me.mblnIsActiveSupplier = Value
        End Set
    End Property

    Protected mblnIsActivePersonal As Boolean
    Public Property IsActivePersonal() As Boolean
        Get
            Return Me.mblnIsActivePersonal
        End Get
        Set(ByVal Value As Boolean)
            Me.mblnIsActivePersonal = Value
        End Set
    End Property

    Protected mstrDefaultIncomeAccountID As String = String.Empty
    Public Property DefaultIncomeAccountID() As String
        Get
            Return Me.mstrDefaultIncomeAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrDefaultIncomeAccountID = Value.Trim
        End Set
    End Property

    Protected mstrDefaultExpenseAccountID As String = String.Empty
    Public Property DefaultExpenseAccountID() As String
        Get
            Return Me.mstrDefaultExpenseAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrDefaultExpenseAccountID = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other string fields, this one has no initializer, so it stays Nothing until
    ''' Language is set or the full constructor assigns it.
    ''' </summary>
    Protected mstrLanguage As String
    Public Property Language() As String
        Get
            Return Me.mstrLanguage
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            Me.mstrLanguage = Value.Trim
        End Set
    End Property

#End Region

#Region " Validation "

    ''' <summary>
    ''' Runs the field checks in a fixed order and reports only the first failure. Branches that
    ''' only call SetError fall through to End Function, and a VB Function with no explicit Return
    ''' yields False, so every failure path returns False. True comes only from the final
    ''' duplicate-name check passing.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objDuplicate As clsGXContacts = Nothing

        ' Key fields must be either empty or exactly 36 characters long. For example, an empty
        ' RowID on a new record passes and a 35-character RowID fails.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            SetError(-1175107497, CInt(menmFields.RowID), "RowID", "", "")

        ElseIf Len(mstrContactID) <> 0 And Len(mstrContactID) <> 36 Then
            SetError(-1175107497, CInt(menmFields.ContactID), "ContactID", "", "")
        ElseIf Len(mstrFirstName) > mcintFirstNameMaxLength Then
            SetError(1183093767, CInt(menmFields.FirstName), "FirstName", "", "")
        ElseIf Len(mstrFirstName) < mcintFirstNameMinLength Then
            SetError(-474765871, CInt(menmFields.FirstName), "FirstName", "", "")

        ElseIf Len(mstrLastName) > mcintLastNameMaxLength Then
            SetError(1183093767, CInt(menmFields.LastName), "LastName", "", "")
        ElseIf Len(mstrLastName) < mcintLastNameMinLength Then
            SetError(-474765871, CInt(menmFields.LastName), "LastName", "", "")

        ElseIf Len(mstrCompanyName) > mcintCompanyNameMaxLength Then
            SetError(1183093767, CInt(menmFields.CompanyName), "CompanyName", "", "")
        ElseIf Len(mstrCompanyName) < mcintCompanyNameMinLength Then
            SetError(-474765871, CInt(menmFields.CompanyName), "CompanyName", "", "")

        ElseIf Len(mstrChequeDisplayName) > mcintChequeDisplayNameMaxLength Then
            SetError(1183093767, CInt(menmFields.ChequeDisplayName), "ChequeDisplayName", "", "")
        ElseIf Len(mstrChequeDisplayName) < mcintChequeDisplayNameMinLength Then
            SetError(-474765871, CInt(menmFields.ChequeDisplayName), "ChequeDisplayName", "", "")

        ElseIf Len(mstrAddress1) > mcintAddress1MaxLength Then
            SetError(1183093767, CInt(menmFields.Address1), "Address1", "", "")
        ElseIf Len(mstrAddress1) < mcintAddress1MinLength Then
            SetError(-474765871, CInt(menmFields.Address1), "Address1", "", "")

        ElseIf Len(mstrAddress2) > mcintAddress2MaxLength Then
            SetError(1183093767, CInt(menmFields.Address2), "Address2", "", "")
        ElseIf Len(mstrAddress2) < mcintAddress2MinLength Then
            SetError(-474765871, CInt(menmFields.Address2), "Address2", "", "")

        ElseIf Len(mstrCity) > mcintCityMaxLength Then
            SetError(1183093767, CInt(menmFields.City), "City", "", "")
        ElseIf Len(mstrCity) < mcintCityMinLength Then
            SetError(-474765871, CInt(menmFields.City), "City", "", "")

        ElseIf Len(mstrProvince) > mcintProvinceMaxLength Then
            SetError(1183093767, CInt(menmFields.Province), "Province", "", "")
        ElseIf Len(mstrProvince) < mcintProvinceMinLength Then
            SetError(-474765871, CInt(menmFields.Province), "Province", "", "")

        ElseIf Len(mstrPostalCode) > mcintPostalCodeMaxLength Then
            SetError(1183093767, CInt(menmFields.PostalCode), "PostalCode", "", "")
        ElseIf Len(mstrPostalCode) < mcintPostalCodeMinLength Then
            SetError(-474765871, CInt(menmFields.PostalCode), "PostalCode", "", "")

        ElseIf Len(mstrPhoneNumber) > mcintPhoneNumberMaxLength Then
            SetError(1183093767, CInt(menmFields.PhoneNumber), "PhoneNumber", "", "")
        ElseIf Len(mstrPhoneNumber) < mcintPhoneNumberMinLength Then
            SetError(-474765871, CInt(menmFields.PhoneNumber), "PhoneNumber", "", "")

        ElseIf Len(mstrCellPhoneNumber) > mcintCellPhoneNumberMaxLength Then
            SetError(1183093767, CInt(menmFields.CellPhoneNumber), "CellPhoneNumber", "", "")
        ElseIf Len(mstrCellPhoneNumber) < mcintCellPhoneNumberMinLength Then
            SetError(-474765871, CInt(menmFields.CellPhoneNumber), "CellPhoneNumber", "", "")

        ElseIf Len(mstrFaxNumber) > mcintFaxNumberMaxLength Then
            SetError(1183093767, CInt(menmFields.FaxNumber), "FaxNumber", "", "")
        ElseIf Len(mstrFaxNumber) < mcintFaxNumberMinLength Then
            SetError(-474765871, CInt(menmFields.FaxNumber), "FaxNumber", "", "")

        ElseIf Len(mstrEMail) > mcintEMailMaxLength Then
            SetError(1183093767, CInt(menmFields.EMail), "EMail", "", "")
        ElseIf Len(mstrEMail) < mcintEMailMinLength Then
            SetError(-474765871, CInt(menmFields.EMail), "EMail", "", "")

        ElseIf Len(mstrContactName) > mcintContactNameMaxLength Then
            SetError(1183093767, CInt(menmFields.ContactName), "ContactName", "", "")
        ElseIf Len(mstrContactName) < mcintContactNameMinLength Then
            SetError(-474765871, CInt(menmFields.ContactName), "ContactName", "", "")

        ElseIf Len(mstrNotes) > mcintNotesMaxLength Then
            SetError(1183093767, CInt(menmFields.Notes), "Notes", "", "")
        ElseIf Len(mstrNotes) < mcintNotesMinLength Then
            SetError(-474765871, CInt(menmFields.Notes), "Notes", "", "")

        ElseIf mdecCreditLimit < mcdecCreditLimitMinValue Or mdecCreditLimit > mcdecCreditLimitMaxValue Then
            SetError(-272612277, CInt(menmFields.CreditLimit), "CreditLimit", mcdecCreditLimitMinValue.ToString, mcdecCreditLimitMaxValue.ToString)
        ElseIf utlCmn.CheckDecimals(mdecCreditLimit, 2) = False Then
            SetError(112174595, CInt(menmFields.CreditLimit), "CreditLimit", mcdecCreditLimitMinValue.ToString, mcdecCreditLimitMaxValue.ToString)

        ElseIf mdtmLastReceivablesStatementDate <> cndtEmptyDate AndAlso mdtmLastReceivablesStatementDate < #1/1/1900# Then
            SetError(-336118012, CInt(menmFields.LastReceivablesStatementDate), "LastReceivablesStatementDate", "", "")

        ElseIf Len(mstrDefaultIncomeAccountID) <> 0 And Len(mstrDefaultIncomeAccountID) <> 36 Then
            SetError(-1175107497, CInt(menmFields.DefaultIncomeAccountID), "DefaultIncomeAccountID", "", "")
        Else
            ' An empty ID means no default income account and skips the lookup. Otherwise the
            ' account must exist, its type code must be found by InStr within "I", and it must be
            ' postable, each failure with its own error code. For example, TypeCode "I" gives
            ' InStr 1 and passes, while "E" gives 0 and fails.
            If mstrDefaultIncomeAccountID <> String.Empty Then
                Dim objAccount As clsGXAccounts = GetDefaultIncomeAccount()
                If objAccount Is Nothing Then
                    SetError(888933933, CInt(menmFields.DefaultIncomeAccountID), "DefaultIncomeAccountID", "", "")
                    Return False
                End If
                If InStr("I", objAccount.TypeCode) = 0 Then
                    SetError(1296435713, CInt(menmFields.DefaultIncomeAccountID), "DefaultIncomeAccountID", "", "")
                    Return False
                End If
                If objAccount.IsPostable = False Then
                    SetError(7373719, CInt(menmFields.DefaultIncomeAccountID), "DefaultIncomeAccountID", "", "")
                    Return False
                End If
            End If

            ' The expense ID format check sits inside the Else, so it runs only after the income
            ' account checks have passed.
            If Len(mstrDefaultExpenseAccountID) <> 0 And Len(mstrDefaultExpenseAccountID) <> 36 Then
                SetError(-1175107497, CInt(menmFields.DefaultExpenseAccountID), "DefaultExpenseAccountID", "", "")
            Else
                ' Mirrors the income account checks, but requires the type code to be found within
                ' "E" instead of "I".
                If mstrDefaultExpenseAccountID <> String.Empty Then
                    Dim objAccount As clsGXAccounts = GetDefaultExpenseAccount()
                    If objAccount Is Nothing Then
                        SetError(888933933, CInt(menmFields.DefaultExpenseAccountID), "DefaultExpenseAccountID", "", "")
                        Return False
                    End If
                    If InStr("E", objAccount.TypeCode) = 0 Then
                        SetError(1296435713, CInt(menmFields.DefaultExpenseAccountID), "DefaultExpenseAccountID", "", "")
                        Return False
                    End If
                    If objAccount.IsPostable = False Then
                        SetError(7373719, CInt(menmFields.DefaultExpenseAccountID), "DefaultExpenseAccountID", "", "")
                        Return False
                    End If
                End If

                ' The language value must exist in the static Language list held by mgrGXStatic.
                ' Otherwise the error is set and the function falls through to return False.
                If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Language, mstrLanguage) = False Then
                    SetError(-1443298289, CInt(menmFields.Language), "Language", "", "")

                Else
                    ' Looks up a contact with the same company, first and last name. A match
                    ' counts as a duplicate only when its RowID differs, so re-saving an existing
                    ' record finds itself and passes. A new record with an empty RowID conflicts
                    ' with any match. The error is tied to the CompanyName field number.
                    objDuplicate = prvGXContacts.GetByCompanyNameFirstNameLastName(mstrCompanyName, mstrFirstName, mstrLastName)
                    If objDuplicate IsNot Nothing AndAlso objDuplicate.RowID <> mstrRowID Then
                        SetError(1120009984, CInt(menmFields.CompanyName) _
                                                    , "CompanyName, FirstName, LastName", "", "")
                        Return False
                    End If
                    Return True
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Allows deletion only when the ContactID exists and no listed table or setting references it.
    ''' Checks run in order, and the first hit sets an error naming that table through
    ''' GetTableNameDescription and returns False.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean
        If prvGXContacts.Exists(mstrContactID) = False Then
            ' A missing contact uses the SetError form that takes no field number.
            SetError(-1498521962, "", "", "")
            Return False
        ElseIf prvGXTransactionDetails.CountByContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
            Return False
        ElseIf prvGXPayrollSettings.CountByWCBRemittanceContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        ElseIf prvGXPayrollSettings.CountByQuebecRemittanceContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        ElseIf prvGXPayrollSettings.CountByCRARemittanceContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        ElseIf prvGXTransactions.CountByPSAContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Transactions), "", "")
            Return False
        ElseIf prvGXPreferences.CountByPOSCashContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        ElseIf prvGXPreferences.CountByPSTPayableContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        ElseIf prvGXPreferences.CountByPSTReceivableContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        ElseIf prvGXPreferences.CountByGSTPayableContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        ElseIf prvGXPreferences.CountByGSTReceivableContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        ElseIf prvGXFMPROImportSaleSettings.CountByContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        ElseIf prvGXMemorizedTransactions.CountByPSAContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactions), "", "")
            Return False
        ElseIf prvGXMemorizedTransactions.CountByContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactions), "", "")
            Return False
        ElseIf prvGXMemorizedTransactionDetails.CountByContactID(mstrContactID) > 0 Then
            SetError(-505307653, CInt(menmFields.ContactID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactionDetails), "", "")
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region " Sub Objects "

    ''' <summary>
    ''' Returns Nothing without a lookup when no income account is set, and otherwise fetches the
    ''' account by key. IsValidForInsertUpdateGen treats a Nothing result for a non-empty ID as a
    ''' missing account.
    ''' </summary>
    Public Function GetDefaultIncomeAccount() As clsGXAccounts
        If mstrDefaultIncomeAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrDefaultIncomeAccountID)
        End If
    End Function

    ''' <summary>
    ''' Same rule as GetDefaultIncomeAccount, but using the expense account ID.
    ''' </summary>
    Public Function GetDefaultExpenseAccount() As clsGXAccounts
        If mstrDefaultExpenseAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrDefaultExpenseAccountID)
        End If
    End Function

#End Region

    '09/21/07
    Public Function GetListKey() As String
        ' The key returned is ContactID, not RowID.
        Return Me.mstrContactID
    End Function

    ''' <summary>
    ''' Shadows hides any base-class Clone. MemberwiseClone makes a shallow copy, so the clone
    ''' shares the same mobjBalance and mobjBalanceReport objects as the original.
    ''' </summary>
    Public Shadows Function Clone() As clsGXContacts
        Return CType(Me.MemberwiseClone(), clsGXContacts)
    End Function

#Region " Constructors "

    ''' <summary>
    ''' Assigns the fields directly, bypassing the property setters. Strings are therefore neither
    ''' trimmed nor turned from Nothing into empty, CreditLimit is not rounded, and RowID and
    ''' ContactID keep their empty defaults.
    ''' </summary>
    Public Sub New(ByVal strFirstName As String, ByVal strLastName As String, _
                    ByVal strCompanyName As String, ByVal strChequeDisplayName As String, _
                    ByVal strAddress1 As String, ByVal strAddress2 As String, _
                    ByVal strCity As String, ByVal strProvince As String, _
                    ByVal strPostalCode As String, ByVal strPhoneNumber As String, _
                    ByVal strCellPhoneNumber As String, ByVal strFaxNumber As String, _
                    ByVal strEMail As String, ByVal strContactName As String, _
                    ByVal strNotes As String, ByVal decCreditLimit As Decimal, _
                    ByVal dtmLastReceivablesStatementDate As Date, _
                    ByVal blnIsActiveCustomer As Boolean, ByVal blnIsActiveSupplier As Boolean, _
                    ByVal blnIsActivePersonal As Boolean, ByVal strDefaultIncomeAccountID As String, _
                    ByVal strDefaultExpenseAccountID As String, ByVal strLanguage As String)

        mstrFirstName = strFirstName
        mstrLastName = strLastName
        mstrCompanyName = strCompanyName
        mstrChequeDisplayName = strChequeDisplayName
        mstrAddress1 = strAddress1
        mstrAddress2 = strAddress2
        mstrCity = strCity
        mstrProvince = strProvince
        mstrPostalCode = strPostalCode
        mstrPhoneNumber = strPhoneNumber
        mstrCellPhoneNumber = strCellPhoneNumber
        mstrFaxNumber = strFaxNumber
        mstrEMail = strEMail
        mstrContactName = strContactName
        mstrNotes = strNotes
        mdecCreditLimit = decCreditLimit
        mdtmLastReceivablesStatementDate = dtmLastReceivablesStatementDate
        mblnIsActiveCustomer = blnIsActiveCustomer
        mblnIsActiveSupplier = blnIsActiveSupplier
        mblnIsActivePersonal = blnIsActivePersonal
        mstrDefaultIncomeAccountID = strDefaultIncomeAccountID
        mstrDefaultExpenseAccountID = strDefaultExpenseAccountID
        mstrLanguage = strLanguage

    End Sub

    ''' <summary>
    ''' Leaves every field at its initializer: empty strings, zero credit limit, default date, False
    ''' flags, and Nothing for Language.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region " Balance "

    Private Function GetBalance() As clsGXContactBalance
        ' Fetches this contact's balance by ContactID; it is called only from the Balance getter.
        Return mgrGXBalances.GetContactBalance(Me.ContactID)
    End Function

    Private mobjBalance As clsGXContactBalance = Nothing
    Public Property Balance() As clsGXContactBalance
        Get
            ' Loaded on first read and then cached; later reads return the cached object until the
            ' setter replaces it. Setting Nothing makes the next read fetch the balance again.
            If Me.mobjBalance Is Nothing Then
                Me.mobjBalance = GetBalance()
            End If
            Return Me.mobjBalance
        End Get
        Set(ByVal Value As clsGXContactBalance)
            Me.mobjBalance = Value
        End Set
    End Property

    Public ReadOnly Property ListName() As String
        Get
            ' Built by mgrGXContacts from the company, first and last names. ToString, both
            ' comparison methods and the display strings below all build on this value.
            Return mgrGXContacts.GetListName(mstrCompanyName, mstrFirstName, mstrLastName)
        End Get
    End Property

    Public ReadOnly Property ListNameWithEmail() As String
        Get
            ' Appends the e-mail address in parentheses after the list name, giving ListName, a
            ' space, then "(address)".
            Return mgrGXContacts.GetListName(mstrCompanyName, mstrFirstName, mstrLastName) & " (" & mstrEMail & ")"
        End Get
    End Property


    Public ReadOnly Property ReportName() As String
        Get
            Return mgrGXContacts.GetReportName(mstrCompanyName, mstrFirstName, mstrLastName)
        End Get
    End Property

    Private mobjBalanceReport As clsGXContactBalance = Nothing
    Public Property BalanceReport() As clsGXContactBalance
        Get
            ' Unlike Balance, this property never loads itself; it stays Nothing until a caller
            ' sets it.
            Return mobjBalanceReport
        End Get
        Set(ByVal Value As clsGXContactBalance)
            mobjBalanceReport = Value
        End Set
    End Property

    Public ReadOnly Property ShipTo() As String
        Get
            ' Builds a multi-line address: the cheque display name, then each non-empty address
            ' line, each followed by CrLf, then one "City, Province PostalCode" line with no
            ' trailing CrLf. For example, "Acme", "1 Main St", an empty Address2, "Ottawa", "ON"
            ' and "K1A 0B1" give three lines ending "Ottawa, ON K1A 0B1".
            Dim strBuildAddress As New System.Text.StringBuilder

            strBuildAddress.Append(LTrim(ChequeDisplayName)).Append(vbCrLf)
            If Address1 <> String.Empty Then
                strBuildAddress.Append(Address1).Append(vbCrLf)
            End If
            If Address2 <> String.Empty Then
                strBuildAddress.Append(Address2).Append(vbCrLf)
            End If
            ' The last line is skipped only when city, province and postal code are all empty,
            ' leaving the text ending in CrLf. If any one is present the full format is used, so
            ' City "Ottawa" alone gives "Ottawa," followed by two spaces.
            If City = String.Empty And Province = String.Empty And PostalCode = String.Empty Then
            Else
                strBuildAddress.AppendFormat("{0}, {1} {2}", City, Province, PostalCode)
            End If
            Return strBuildAddress.ToString
        End Get
    End Property

    Public ReadOnly Property FullName() As String
        Get
            ' A company name takes precedence when present. Otherwise first and last names are
            ' joined by a space, so "Jane" and "Doe" give "Jane Doe", while an empty first name
            ' gives " Doe".
            If CompanyName = String.Empty Then
                Return FirstName & " " & LastName
            Else
                Return CompanyName
            End If
        End Get
    End Property

    Public ReadOnly Property FullAddress() As String
        Get
            ' Trim removes the joining space when either line is empty, so "1 Main St" with an
            ' empty Address2 gives "1 Main St".
            Return (Address1 & " " & Address2).Trim
        End Get
    End Property

#End Region

#Region " Validation "
    Public Function IsValidForInsert() As Boolean

        ' The hand-written checks run before the general chain, and each step stops at its first
        ' failure, so only one error is recorded per call.
        If Not CheckRequired() Then
            Return False
        ElseIf Not CheckCreditLimit() Then
            Return False
        ElseIf Not IsValidForInsertUpdateGen() Then
            ' After a general failure, if the recorded error code is 591887139 on the CompanyName
            ' field, it is replaced with error -758066359 using the SetError form without a field
            ' number. Other errors pass through unchanged.
            Select Case glbError.ErrorCode
                Case 591887139
                    If glbError.ErrorField = CInt(menmFields.CompanyName) Then
                        SetError(-758066359, "", "", "")
                    End If
            End Select
            Return False
        Else
            Return True
        End If

    End Function

    Private Function HasDuplicateName() As Boolean
        '10/31/07
        Dim objDuplicate As clsGXContacts = prvGXContacts.GetByCompanyNameFirstNameLastName(Me.mstrCompanyName, Me.mstrFirstName, Me.mstrLastName)
        If objDuplicate IsNot Nothing AndAlso objDuplicate.RowID <> Me.mstrRowID Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsValidForUpdate() As Boolean
        ' Update shares the insert rules. The RowID comparison in the duplicate check is what lets
        ' an existing record match itself.
        Return IsValidForInsert()
    End Function

    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Function CheckRequired() As Boolean
        ' A contact needs either a company name or both a first and a last name. For example,
        ' FirstName "Jane" with empty LastName and CompanyName fails, while CompanyName "Acme"
        ' with both names empty passes. The error is tied to the FirstName field number.
        If (FirstName = String.Empty Or LastName = String.Empty) And CompanyName = String.Empty Then
            SetError(-1748356657, CInt(menmFields.FirstName), "", "", "")
            Return False
        ElseIf ChequeDisplayName = String.Empty Then
            SetError(-890953888, CInt(menmFields.ChequeDisplayName), "", "", "")
            Return False
        Else
            Return True
        End If
    End Function

    Private Function CheckCreditLimit() As Boolean
        ' Rejects only negative limits here; the upper bound and the CheckDecimals test come later
        ' in IsValidForInsertUpdateGen.
        If CreditLimit < 0 Then
            SetError(1392075439, 274, "", "", "")
            Return False
        Else
            Return True
        End If
    End Function

#End Region
    Public Function GeneralDisplayNameARAP(ByVal strType As String) As String
        ' Prefixes ListName with a message string chosen by type code: G and H share one message,
        ' and X and Y share another. Any other code, including empty, returns ListName unchanged.
        Select Case strType
            Case "G", "H"
                Return utlMsg.GetString(-876471296, "", "", "") & " " & Me.ListName
            Case "X", "Y"
                Return utlMsg.GetString(-876471294, "", "", "") & " " & Me.ListName
            Case Else
                Return Me.ListName
        End Select
    End Function

    Public Overrides Function ToString() As String
        ' Returns ListName, the same text both comparison methods sort by.
        Return Me.ListName
    End Function

#Region "Picker Lookup properties and methods"
    'Customers & Suppliers list
    '
    Public ReadOnly Property PickerLookupCustomerBalance() As Decimal
        Get
            ' Reads mobjBalance directly instead of going through Balance, so Balance must already
            ' have been read or set. Otherwise the field is Nothing and this access throws
            ' NullReferenceException.
            PickerLookupCustomerBalance = mobjBalance.ReceivableBalance
        End Get
    End Property

    Public ReadOnly Property PickerLookupSupplierBalance() As Decimal
        Get
            ' Has the same precondition as PickerLookupCustomerBalance, but returns the payable
            ' balance including credits.
            PickerLookupSupplierBalance = mobjBalance.PayableBalanceIncludingCredits
        End Get
    End Property

    'Payments & Receipts screen
    'Customer
    Public ReadOnly Property DropDownStringCustomer() As String
        Get
            ' A zero balance shows the list name alone. Otherwise the balance follows a colon,
            ' with grouping, two decimals, and negatives in parentheses. With comma grouping,
            ' 1234.5 gives "Name: 1,234.50", -1234.5 gives "Name: (1,234.50)", and 0.5 gives
            ' "Name: .50", because # placeholders drop the leading zero.
            If mobjBalance.ReceivableBalance <> 0D Then
                DropDownStringCustomer = Me.ListName _
                                & ": " & mobjBalance.ReceivableBalance.ToString("##,###,###.00;(##,###,###.00)")
            Else
                DropDownStringCustomer = Me.ListName
            End If
        End Get
    End Property

    'Supplier
    Public ReadOnly Property DropDownStringSupplier() As String
        Get
            ' Uses the same format and zero rule as DropDownStringCustomer, applied to the payable
            ' balance including credits.
            If mobjBalance.PayableBalanceIncludingCredits <> 0D Then
                DropDownStringSupplier = Me.ListName _
                                & ": " & mobjBalance.PayableBalanceIncludingCredits.ToString("##,###,###.00;(##,###,###.00)")
            Else
                DropDownStringSupplier = Me.ListName
            End If
        End Get
    End Property

#End Region

#Region " Custom Sort "
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        ' If object to be compared is wrong type, throw exception
        If TypeOf obj IsNot clsGXContacts Then
            Throw New ArgumentException("Object is not clsGXContacts")
        Else
            Dim objOther As clsGXContacts = CType(obj, clsGXContacts)
            Return Me.ListName.CompareTo(objOther.ListName)
        End If
    End Function

    Public Function CompareToAnother(ByVal other As clsGXContacts) As Integer Implements IComparable(Of clsGXContacts).CompareTo
        ' A Nothing argument sorts before this instance, so the result is 1.
        If other Is Nothing Then
            Return 1
        Else
            Return Me.ListName.CompareTo(other.ListName)
        End If
    End Function
#End Region

End Class
