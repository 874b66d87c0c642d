' Declares the field numbers that contact validation passes to SetError to identify the failing
' field, plus the inclusive credit-limit range checked before insert or update.
Partial Friend Class clsGXContacts

    ''' <summary>
    ''' Values run from 271 to 295, one per stored field, and are cast with CInt when passed to
    ''' SetError.
    ''' </summary>
    Friend Enum menmFields
        RowID = 271
        ContactID = 272
        FirstName = 273
        LastName = 274
        CompanyName = 275
        ChequeDisplayName = 276
        Address1 = 277
        Address2 = 278
        City = 279
        Province = 280
        PostalCode = 281
        PhoneNumber = 282
        CellPhoneNumber = 283
        FaxNumber = 284
        EMail = 285
        ContactName = 286
        Notes = 287
        CreditLimit = 288
        LastReceivablesStatementDate = 289
        IsActiveCustomer = 290
        IsActiveSupplier = 291
        IsActivePersonal = 292
        DefaultIncomeAccountID = 293
        DefaultExpenseAccountID = 294
        Language = 295
    End Enum

    ''' <summary>
    ''' Inclusive bounds: 0 and 99999999.99 both pass the range check.
    ''' </summary>
    Friend Const mcdecCreditLimitMinValue As Decimal = 0D
    Friend Const mcdecCreditLimitMaxValue As Decimal = 99999999.99D
End Class
