Option Explicit On
Option Strict On

Imports AEDB

Namespace AEDB
Partial Friend Class clsGXContacts
#Region "  ** Friend Constants List **  "
    '' This list of constants is used to validate the input data.
    Friend Const mcintFirstNameMinLength As Integer = 0
    ''' <summary>
    ''' Lengths are compared against the trimmed values the setters store. A minimum of 0 can never
    ''' fail, since Len is never negative. Only GeneralDisplayName and ChequeDisplayName require at
    ''' least one character.
    ''' </summary>
    Friend Const mcintFirstNameMaxLength As Integer = 30

    Friend Const mcintLastNameMinLength As Integer = 0
    Friend Const mcintLastNameMaxLength As Integer = 30

    Friend Const mcintCompanyNameMinLength As Integer = 0
    Friend Const mcintCompanyNameMaxLength As Integer = 60

    Friend Const mcintGeneralDisplayNameMinLength As Integer = 1
    Friend Const mcintGeneralDisplayNameMaxLength As Integer = 100

    Friend Const mcintChequeDisplayNameMinLength As Integer = 1
    Friend Const mcintChequeDisplayNameMaxLength As Integer = 100

    Friend Const mcintAddress1MinLength As Integer = 0
    Friend Const mcintAddress1MaxLength As Integer = 50

    Friend Const mcintAddress2MinLength As Integer = 0
    Friend Const mcintAddress2MaxLength As Integer = 50

    Friend Const mcintCityMinLength As Integer = 0
    Friend Const mcintCityMaxLength As Integer = 50

    Friend Const mcintProvinceMinLength As Integer = 0
    Friend Const mcintProvinceMaxLength As Integer = 50

    Friend Const mcintPostalCodeMinLength As Integer = 0
    Friend Const mcintPostalCodeMaxLength As Integer = 16

    Friend Const mcintPhoneNumberMinLength As Integer = 0
    ''' <summary>
    ''' At most 10 characters. A number typed with separators, such as "555-555-1234" (12
    ''' characters), is rejected unless stored as digits only.
    ''' </summary>
    Friend Const mcintPhoneNumberMaxLength As Integer = 10

    Friend Const mcintCellPhoneNumberMinLength As Integer = 0
    Friend Const mcintCellPhoneNumberMaxLength As Integer = 10

    Friend Const mcintFaxNumberMinLength As Integer = 0
    Friend Const mcintFaxNumberMaxLength As Integer = 10

    Friend Const mcintEMailMinLength As Integer = 0
    Friend Const mcintEMailMaxLength As Integer = 255

    Friend Const mcintContactNameMinLength As Integer = 0
    Friend Const mcintContactNameMaxLength As Integer = 50

    Friend Const mcintNotesMinLength As Integer = 0
    Friend Const mcintNotesMaxLength As Integer = 1000

    ''' <summary>
    ''' Inclusive range, 0 to 99,999,999.99, used by IsValidForInsertUpdateGen and passed as text
    ''' into its error message.
    ''' </summary>
    Friend Const mcdecCreditLimitMinValue As Decimal = 0D
    Friend Const mcdecCreditLimitMaxValue As Decimal = 99999999.99D

#End Region

#Region "  ** Public Enums **  "
    ''' <summary>
    ''' IsValidForInsert compares glbError.ErrorField against these members, so each must keep a
    ''' distinct value.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 264
        ContactID = 265
        FirstName = 266
        LastName = 267
        CompanyName = 268
        GeneralDisplayName = 269
        ChequeDisplayName = 270
        Address1 = 271
        Address2 = 272
        City = 273
        Province = 274
        PostalCode = 275
        PhoneNumber = 276
        CellPhoneNumber = 277
        FaxNumber = 278
        EMail = 279
        ContactName = 280
        Notes = 281
        CreditLimit = 282
        LastReceivablesStatementDate = 283
        IsActiveCustomer = 284
        IsActiveSupplier = 285
        IsActivePersonal = 286
    End Enum
#End Region

#Region "  ** Private/Protected Variable Declarations **  "

    '' String Data Types variables.
    Protected mstrRowID As String
    ''' <summary>
    ''' Code that writes these fields directly skips the trimming and Nothing handling done by the
    ''' properties.
    ''' </summary>
    Protected mstrContactID As String
    Protected mstrFirstName As String
    Protected mstrLastName As String
    Protected mstrCompanyName As String
    Protected mstrGeneralDisplayName As String
    Protected mstrChequeDisplayName As String
    Protected mstrAddress1 As String
    Protected mstrAddress2 As String
    Protected mstrCity As String
    Protected mstrProvince As String
    Protected mstrPostalCode As String
    Protected mstrPhoneNumber As String
    Protected mstrCellPhoneNumber As String
    Protected mstrFaxNumber As String
    Protected mstrEMail As String
    Protected mstrContactName As String
    Protected mstrNotes As String

    '' Numeric Data Types Variables.
    Protected mdecCreditLimit As Decimal

    '' Date Data Types Variables.
    Protected mdtmLastReceivablesStatementDate As Date

    '' Boolean Data Type Variables.
    Protected mblnIsActiveCustomer As Boolean
    Protected mblnIsActiveSupplier As Boolean
    Protected mblnIsActivePersonal As Boolean

    '' Object Variables.
    Private mobjBalance As clsGXContactBalance
    Private mobjBalanceReport As clsGXContactBalance

#End Region

#Region "  ** Public Method Declarations **  "
    ''' <summary>
    ''' Common checks for insert and update, run in a fixed order. The first failure sets glbError
    ''' and returns False, so later checks do not run. The two duplicate lookups query the database
    ''' and run last, only after every in-memory check passes. VB's Len returns 0 for Nothing, so a
    ''' Nothing string passes every minimum of 0.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        '' Perform verifications for NULL data or empty values based on the field type and field 
        '' constraints (nullable/not-nullable).
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If Len(mstrContactID) <> 0 And Len(mstrContactID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.ContactID, "ContactID", "", "")
            Return False
        End If

        If Len(mstrFirstName) > mcintFirstNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.FirstName, "FirstName", "", "")
            Return False
        End If
        ' Each minimum is checked after its maximum, so an over-long value always reports
        ' DatagenNew.StringTooLargeForField. A minimum of 0 never triggers.
        If Len(mstrFirstName) < mcintFirstNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.FirstName, "FirstName", "", "")
            Return False
        End If

        If Len(mstrLastName) > mcintLastNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.LastName, "LastName", "", "")
            Return False
        End If
        If Len(mstrLastName) < mcintLastNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.LastName, "LastName", "", "")
            Return False
        End If

        If Len(mstrCompanyName) > mcintCompanyNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.CompanyName, "CompanyName", "", "")
            Return False
        End If
        If Len(mstrCompanyName) < mcintCompanyNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.CompanyName, "CompanyName", "", "")
            Return False
        End If

        If Len(mstrGeneralDisplayName) > mcintGeneralDisplayNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.GeneralDisplayName, "GeneralDisplayName", "", "")
            Return False
        End If
        ' The minimum of 1 rejects an empty display name here too. Through IsValidForInsert,
        ' CheckRequired has already rejected it with its own message before this point.
        If Len(mstrGeneralDisplayName) < mcintGeneralDisplayNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.GeneralDisplayName, "GeneralDisplayName", "", "")
            Return False
        End If

        If Len(mstrChequeDisplayName) > mcintChequeDisplayNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ChequeDisplayName, "ChequeDisplayName", "", "")
            Return False
        End If
        If Len(mstrChequeDisplayName) < mcintChequeDisplayNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ChequeDisplayName, "ChequeDisplayName", "", "")
            Return False
        End If

        If Len(mstrAddress1) > mcintAddress1MaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Address1, "Address1", "", "")
            Return False
        End If
        If Len(mstrAddress1) < mcintAddress1MinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Address1, "Address1", "", "")
            Return False
        End If

        If Len(mstrAddress2) > mcintAddress2MaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Address2, "Address2", "", "")
            Return False
        End If
        If Len(mstrAddress2) < mcintAddress2MinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Address2, "Address2", "", "")
            Return False
        End If

        If Len(mstrCity) > mcintCityMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.City, "City", "", "")
            Return False
        End If
        If Len(mstrCity) < mcintCityMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.City, "City", "", "")
            Return False
        End If

        If Len(mstrProvince) > mcintProvinceMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Province, "Province", "", "")
            Return False
        End If
        If Len(mstrProvince) < mcintProvinceMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Province, "Province", "", "")
            Return False
        End If

        If Len(mstrPostalCode) > mcintPostalCodeMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.PostalCode, "PostalCode", "", "")
            Return False
        End If
        If Len(mstrPostalCode) < mcintPostalCodeMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.PostalCode, "PostalCode", "", "")
            Return False
        End If

        If Len(mstrPhoneNumber) > mcintPhoneNumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.PhoneNumber, "PhoneNumber", "", "")
            Return False
        End If
        If Len(mstrPhoneNumber) < mcintPhoneNumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.PhoneNumber, "PhoneNumber", "", "")
            Return False
        End If

        If Len(mstrCellPhoneNumber) > mcintCellPhoneNumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.CellPhoneNumber, "CellPhoneNumber", "", "")
            Return False
        End If
        If Len(mstrCellPhoneNumber) < mcintCellPhoneNumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.CellPhoneNumber, "CellPhoneNumber", "", "")
            Return False
        End If

        If Len(mstrFaxNumber) > mcintFaxNumberMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.FaxNumber, "FaxNumber", "", "")
            Return False
        End If
        If Len(mstrFaxNumber) < mcintFaxNumberMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.FaxNumber, "FaxNumber", "", "")
            Return False
        End If

        If Len(mstrEMail) > mcintEMailMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.EMail, "EMail", "", "")
            Return False
        End If
        If Len(mstrEMail) < mcintEMailMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.EMail, "EMail", "", "")
            Return False
        End If

        If Len(mstrContactName) > mcintContactNameMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.ContactName, "ContactName", "", "")
            Return False
        End If
        If Len(mstrContactName) < mcintContactNameMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.ContactName, "ContactName", "", "")
            Return False
        End If

        If Len(mstrNotes) > mcintNotesMaxLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Notes, "Notes", "", "")
            Return False
        End If
        If Len(mstrNotes) < mcintNotesMinLength Then
            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Notes, "Notes", "", "")
            Return False
        End If

        ' Bounds are inclusive: 0 and 99,999,999.99 pass, while -0.01 and 100,000,000 fail.
        ' Decimal.ToString formats the bounds for the message in the current culture.
        If mdecCreditLimit < mcdecCreditLimitMinValue Or mdecCreditLimit > mcdecCreditLimitMaxValue Then
            Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.CreditLimit, "CreditLimit", _
                           mcdecCreditLimitMinValue.ToString, mcdecCreditLimitMaxValue.ToString)
            Return False
        End If

        '' If a statement date is set, it must not be earlier than January 1, 1900.
        '' Set a error message and return FALSE if it is.
        If mdtmLastReceivablesStatementDate <> glbConstants.cndtEmptyDate Then
            ' VB date literals are always month/day/year, so this is 1 January 1900 in every
            ' culture. A date equal to the empty constant skips this test entirely.
            If mdtmLastReceivablesStatementDate < #1/1/1900# Then
                glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.LastReceivablesStatementDate, "LastReceivablesStatementDate", "", "")
                Return False
            End If

        End If

        '' Declare a contact object that will receive the query result.
        '' This object is used to validate unique constraints defined in this table.
        Dim objContact As clsGXContacts

        '' Verify the unique constraint of Contact Display Name field for inserts/updates
        '' Validate if another record with the same Display Name field value exists in 
        '' the database.
        objContact = prvGXContacts.GetByGeneralDisplayName(mstrGeneralDisplayName)
        ' The RowID comparison lets a record match itself. A new object has an empty RowID, so any
        ' existing record with the same display name counts as a duplicate.
        If Not objContact Is Nothing AndAlso objContact.RowID <> mstrRowID Then
            glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.GeneralDisplayName, "GeneralDisplayName", "", "")
            Return False
        End If

        '' Verify the unique constraint of Company Name, First Name and Last Name combination 
        '' fields for inserts/updates.
        objContact = prvGXContacts.GetByCompanyNameFirstNameLastName(mstrCompanyName, mstrFirstName, mstrLastName)
        ' All three values must match together. The same company with a different first or last
        ' name is allowed. The error is raised against CompanyName with the combined list as its
        ' label, and IsValidForInsert passes DatagenNew.UniqueUsedByAnotherRecordMulti through unchanged.
        If Not objContact Is Nothing AndAlso objContact.RowID <> mstrRowID Then
            glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecordMulti, menmFields.CompanyName, "CompanyName, FirstName, LastName", "", "")
            Return False
        End If

        '' Everything is OK.  Return TRUE.
        Return True
    End Function

    ''' <summary>
    ''' The contact must exist, looked up by ContactID, and must not be referenced by any table
    ''' below. The first reference found stops the checks, and the message names only that table. So
    ''' any of the three PayrollSettings links reports the same table name, as do the four
    ''' Preferences tax links.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        '' Validate if the record do not exists in the database.
        If Not prvGXContacts.Exists(Me.mstrContactID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        '' Validate this record in TransactionDetails table.
        '' Is this record currently used in Transaction Details?
        If prvGXTransactionDetails.CountByContactID(mstrContactID) > 0 Then
            ' Any count above zero blocks deletion. Every lookup in this method uses ContactID,
            ' never RowID.
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
            Return False
        End If

        '' Validate this record in PayrollSettings table.
        '' Is this record currently used as WCB Remittance Payable?
        If prvGXPayrollSettings.CountByWCBRemittanceContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        End If

        '' Is this record currently used as Quebec Remittance Payable?
        If prvGXPayrollSettings.CountByQuebecRemittanceContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        End If

        '' Is this record currently used as CRA Remittance Payable?
        If prvGXPayrollSettings.CountByCRARemittanceContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollSettings), "", "")
            Return False
        End If

        '' Validate this record in Transactions table.
        '' Is this record currently used as PSA Remittance Payable?
        If prvGXTransactions.CountByPSAContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Transactions), "", "")
            Return False
        End If

        '' Validate this record in Preferences table.
        '' Is this record currently used as POS Cash Contact?
        If prvGXPreferences.CountByPOSCashContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        End If

        '' Is this record currently used as Tax PST Payable Contact?
        If prvGXPreferences.CountByPSTPayableContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        End If

        '' Is this record currently used as Tax PST Receivable Contact?
        If prvGXPreferences.CountByPSTReceivableContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        End If

        '' Is this record currently used as Tax GST Payable Contact?
        If prvGXPreferences.CountByGSTPayableContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        End If

        '' Is this record currently used as Tax GST Receivable Contact?
        If prvGXPreferences.CountByGSTReceivableContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
            Return False
        End If

        '' Validate this record in FMPROImportSaleSettings
        '' Is this record currently used as Contact?
        If prvGXFMPROImportSaleSettings.CountByContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportSaleSettings), "", "")
            Return False
        End If

        '' Validate this record in MemorizedTransactions table.
        '' Is this record currently used as PSA Remittance Payable?
        If prvGXMemorizedTransactions.CountByPSAContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactions), "", "")
            Return False
        End If

        '' Is this record currently used as Contact in Memorized Transactions?
        If prvGXMemorizedTransactions.CountByContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactions), "", "")
            Return False
        End If

        '' Validate this record in MemorizedTransactionDetails table.
        '' Is this record currently used as Contact in Memorized Transaction Details?
        If prvGXMemorizedTransactionDetails.CountByContactID(mstrContactID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, clsGXContacts.menmFields.ContactID, _
                              mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.MemorizedTransactionDetails), "", "")
            Return False
        End If

        '' Everything is OK.  Return TRUE.
        Return True
    End Function

    ''' <summary>
    ''' ContactID is the list key, so unsaved contacts, whose ContactID is still empty, all share
    ''' one empty key.
    ''' </summary>
    Public Function GetListKey() As String
        Return Me.mstrContactID
    End Function

    ''' <summary>
    ''' Shallow copy. Strings and value fields change independently once reassigned in either copy.
    ''' The cached Balance object and the BalanceReport object are the same instances in both
    ''' copies.
    ''' </summary>
    Public Function Clone() As clsGXContacts
        Return DirectCast(MyBase.MemberwiseClone, clsGXContacts)
    End Function

#End Region

#Region "  ** Private Method Declarations **  "

#Region " Additional Methods "
    ''' <summary>
    ''' This method validate required inputs.
    ''' Name, General Display Name and Cheque Display Name are required.
    ''' </summary>
    Private Function CheckRequired() As Boolean
        ' A name needs both FirstName and LastName, or a CompanyName on its own. FirstName "Ann"
        ' with no LastName and no CompanyName fails, while a CompanyName alone passes.
        If (Me.FirstName = String.Empty Or Me.LastName = String.Empty) And _
           (Me.CompanyName = String.Empty) Then
            glbError.SetError(utlMsgBase.Contacts.NameRequired, menmFields.FirstName, "", "", "")
            Return False
        End If

        If Me.GeneralDisplayName = String.Empty Then
            glbError.SetError(utlMsgBase.Contacts.GeneralDisplayNameRequired, menmFields.GeneralDisplayName, "", "", "")
            Return False
        End If

        If Me.ChequeDisplayName = String.Empty Then
            glbError.SetError(utlMsgBase.Contacts.ChequeDisplayNameRequired, menmFields.ChequeDisplayName, "", "", "")
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' This method validate Credit Limit input. 
    ''' Must be 0 or greater
    ''' </summary>
    Private Function CheckCreditLimit() As Boolean
        ' Only the lower bound is checked here. A value above 99,999,999.99 is caught later by
        ' IsValidForInsertUpdateGen with DatagenNew.NumericValueInvalid.
        If Me.CreditLimit < 0 Then
            glbError.SetError(utlMsgBase.Accounts.ErCdNegativeCreditLimit, menmFields.LastName, "", "", "")
            Return False
        End If

        '' Everything is OK.  Return TRUE.
        Return True
    End Function

#End Region

#End Region

End Class
End Namespace
