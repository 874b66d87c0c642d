''' <summary>
''' Setup, Contacts: mgrGXContacts inserts, updates, merges and deletes contacts, as
''' frmContactEdit and frmContactMerge call it.
''' </summary>
Public Class ContactTests

    ''' <summary>
    ''' Builds a contact named by company only, with the same text as its cheque name and the
    ''' database language, which is enough for the insert to pass.
    ''' </summary>
    Private Shared Function NewContact(ByVal strCompany As String) As clsGXContacts
        Return New clsGXContacts With {.CompanyName = strCompany, .ChequeDisplayName = strCompany, .Language = glbCulture.DbLanguage}
    End Function

    ''' <summary>
    ''' Inserts two near-duplicate contacts, merges the second into the first, then deletes the
    ''' result twice.
    ''' </summary>
    <Fact>
    Public Sub ContactsAreSavedMergedAndDeleted()
        Using objFile As New NewDataFile
            Dim objTo As clsGXContacts = NewContact("Prairie Co-op")
            objTo.IsActiveSupplier = True
            Assert.True(mgrGXContacts.InsertContact(objTo), glbError.ErrorCode & " " & glbError.ExceptionMessage)
            ' The phone set after the insert is the target's value, which must survive the merge
            ' against the source's 3065550199.
            objTo.PhoneNumber = "3065550100"
            Assert.True(mgrGXContacts.UpdateContact(objTo), CStr(glbError.ErrorCode))

            Dim objFrom As clsGXContacts = NewContact("Prairie Coop")
            objFrom.IsActiveCustomer = True
            ' The target has no city, so "Regina" can only reach it from the source through the
            ' merge.
            objFrom.City = "Regina"
            objFrom.PhoneNumber = "3065550199"
            Assert.True(mgrGXContacts.InsertContact(objFrom), CStr(glbError.ErrorCode))

            ' The merge keeps the target's values, fills its blanks from the source and drops the source.
            Assert.True(mgrGXContacts.MergeContacts(objFrom, objTo), glbError.ErrorCode & " " & glbError.ExceptionMessage)
            Assert.Null(mgrGXContacts.GetContact(objFrom.ContactID))
            Dim objMerged As clsGXContacts = mgrGXContacts.GetContact(objTo.ContactID)
            Assert.Equal({"Prairie Co-op", "Regina", "3065550100"}, {objMerged.CompanyName, objMerged.City, objMerged.PhoneNumber})
            ' The target was only a supplier and the source only a customer, so the merged contact
            ' carries both flags.
            Assert.True(objMerged.IsActiveCustomer And objMerged.IsActiveSupplier)

            Assert.True(mgrGXContacts.DeleteContact(objMerged), CStr(glbError.ErrorCode))
            Assert.Null(mgrGXContacts.GetContact(objTo.ContactID))
            ' Deleting the same record again fails with RecordToDeleteDoesNotExist instead of
            ' succeeding quietly.
            Assert.False(mgrGXContacts.DeleteContact(objMerged))
            Assert.Equal(CInt(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist), glbError.ErrorCode)
        End Using
    End Sub

    <Fact>
    Public Sub AUniqueNameAChequeNameAndNoNegativeCreditLimitAreRequired()
        Using objFile As New NewDataFile
            ' Asserts that the insert fails and that glbError holds the expected code.
            Dim Refused = Sub(objContact As clsGXContacts, intCode As Integer)
                              Assert.False(mgrGXContacts.InsertContact(objContact))
                              Assert.Equal(intCode, glbError.ErrorCode)
                          End Sub
            ' A first name alone is no name; a company or first and last name is.
            Refused(New clsGXContacts With {.FirstName = "Ann", .ChequeDisplayName = "Ann"}, utlMsgBase.Contacts.NameRequired)
            ' With a first and last name the name rule passes, so the missing cheque name is the
            ' failure reported.
            Refused(New clsGXContacts With {.FirstName = "Ann", .LastName = "Lee"}, utlMsgBase.Contacts.ChequeDisplayNameRequired)
            Dim objNegative As clsGXContacts = NewContact("Hail Mutual")
            objNegative.CreditLimit = -1D
            Refused(objNegative, utlMsgBase.Accounts.ErCdNegativeCreditLimit)
            Assert.True(mgrGXContacts.InsertContact(NewContact("Hail Mutual")), CStr(glbError.ErrorCode))
            ' A second "Hail Mutual" fails with the unique-field code; the count that follows
            ' finds one row, so none of the refused inserts left a record.
            Refused(NewContact("Hail Mutual"), utlMsgBase.DatagenNew.UniqueUsedByAnotherRecordMulti)
            Assert.Equal(1, mgrGXContacts.GetListAll().Where(Function(x) x.CompanyName = "Hail Mutual" Or x.FirstName = "Ann").Count())
        End Using
    End Sub

End Class
