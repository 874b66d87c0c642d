' Sets the inclusive length limits for each contact text field and numbers a set of computed
' display properties. IsValidForInsertUpdateGen compares each pair against Len of the stored
' value. Because the property setters trim the value first, surrounding spaces never count toward
' a limit.
Partial Friend Class clsGXContacts

    ''' <summary>
    ''' Each name matches a computed read-only property of the class rather than a stored field.
    ''' Numbering starts at 0, separate from the 271-based field numbers.
    ''' </summary>
    Friend Enum menmFieldsCustom
        PickerLookupCustomerBalance = 0
        PickerLookupSupplierBalance = 1
        DropDownStringCustomer = 2
        DropDownStringSupplier = 3
        ListName = 4
    End Enum

    ''' <summary>
    ''' Limits are character counts compared against Len, which is 0 for an empty string. A minimum
    ''' of 0 therefore lets the field be left empty.
    ''' </summary>
    Friend Const mcintFirstNameMinLength As Integer = 0
    Friend Const mcintFirstNameMaxLength As Integer = 30

    Friend Const mcintLastNameMinLength As Integer = 0
    Friend Const mcintLastNameMaxLength As Integer = 30

    Friend Const mcintCompanyNameMinLength As Integer = 0
    Friend Const mcintCompanyNameMaxLength As Integer = 60

    ''' <summary>
    ''' ChequeDisplayName is the only field here with a minimum above 0, so an empty value fails its
    ''' length check.
    ''' </summary>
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
    ''' Phone, cell and fax numbers allow at most 10 characters after trimming, and any punctuation
    ''' stored with the digits counts toward that limit.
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

End Class
