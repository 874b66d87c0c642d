' Gathers contact lookups, display-name formatting and contact edits into shared methods over
' prvGXContacts. The name helpers prefer the company name and otherwise combine first and last
' names, needing both. List methods fetch a list from prvGXContacts and sort it before returning.
' Each write runs in its own transaction, validating before the prvGXContacts call and committing
' last. Per-type card strings live in three shared fields that are set and read through
' SetLastCardString and GetLastCardString. MergeContacts folds one contact into another, deletes
' the source and fills the target's empty fields from it.
Imports System.Collections.Generic

Friend Class mgrGXContacts
    Private Shared mstrLastCustomer As String = String.Empty '--- Card string for last customer accessed
    Private Shared mstrLastSupplier As String = String.Empty '--- Card string for last supplier accessed
    Private Shared mstrLastPersonal As String = String.Empty '--- Card string for last personal contact accessed
    ''' <summary>
    ''' Every argument must be non-Nothing because Length is read on each, and And evaluates both
    ''' name checks.
    ''' </summary>
    Public Shared Function GetListName(strCompanyName As String, strFirstName As String, strLastName As String) As String
        '--- Display company name if there is one
        If strCompanyName.Length > 0 Then Return strCompanyName
        '--- Display first name last name or last name, first name for personal names
       If strLastName.Length > 0 And strFirstName.Length > 0 Then
            ' Example: with an empty company, first name Ann and last name Lee, this gives "Lee,
            ' Ann" when the preference is set and "Ann Lee" otherwise.
            If mgrGXPreferences.Settings.ShowContactsLastNameFirst Then
                Return strLastName & ", " & strFirstName
            Else
                Return strFirstName & " " & strLastName
            End If
        End If
        ' Reached when there is no company and either name is empty, so a contact with only a
        ' first name lists as an empty string.
        Return String.Empty
    End Function
    Public Shared Function GetReportName(strCompanyName As String, strFirstName As String, strLastName As String) As String
        '--- Display company name if there is one
        If strCompanyName.Length > 0 Then Return strCompanyName
        '--- Display last name, first name for personal names
        If strLastName.Length > 0 And strFirstName.Length > 0 Then
            ' Always puts the last name first, whatever the ShowContactsLastNameFirst preference
            ' says.
            Return strLastName & ", " & strFirstName
        End If
        Return String.Empty
    End Function
    Public Shared Function GetLabelName(ByVal strCompanyName As String, ByVal strFirstName As String, ByVal strLastName As String) As String
        '--- Display company name if there is one
        If strCompanyName.Length > 0 Then Return strCompanyName
        '--- Display first name last name for personal names
        If strLastName.Length > 0 And strFirstName.Length > 0 Then
            ' Always puts the first name first, independent of the preference.
            Return strFirstName & " " & strLastName
        End If
        Return String.Empty
    End Function
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXContacts)
        Return prvGXContacts.GetDictionaryAll
    End Function
    Public Shared Function GetActiveListAll() As List(Of clsGXContacts)
        Dim lstObj As List(Of clsGXContacts) = prvGXContacts.GetListActiveAll
        ' The list is sorted in place with the contacts' default comparison before it is returned.
        lstObj.Sort()
        Return lstObj
    End Function
    ''' <summary>
    ''' Case Else also catches Personal, so any type other than Customer or Supplier returns the
    ''' personal contacts.
    ''' </summary>
    Public Shared Function GetActiveListByContactType(ByVal enmContactType As mgrGXStatic.genmContactType) As List(Of clsGXContacts)
        Dim lstObj As List(Of clsGXContacts)
        Select Case enmContactType
            Case mgrGXStatic.genmContactType.Customer
                lstObj = prvGXContacts.GetListActiveCustomerAll
            Case mgrGXStatic.genmContactType.Supplier
                lstObj = prvGXContacts.GetListActiveSupplierAll
            Case Else
                lstObj = prvGXContacts.GetListActivePersonalAll
        End Select
        lstObj.Sort()
        Return lstObj
    End Function
    ''' <summary>
    ''' Uses the same type selection as GetActiveListByContactType, but draws from the with-balance
    ''' lists.
    ''' </summary>
    Public Shared Function GetActiveListWithBalanceByContactType(ByVal enmContactType As mgrGXStatic.genmContactType) As List(Of clsGXContacts)
        Dim lstObj As List(Of clsGXContacts)
        Select Case enmContactType
            Case mgrGXStatic.genmContactType.Customer
                lstObj = prvGXContacts.GetListActiveWithBalanceCustomerAll
            Case mgrGXStatic.genmContactType.Supplier
                lstObj = prvGXContacts.GetListActiveWithBalanceSupplierAll
            Case Else
                lstObj = prvGXContacts.GetListActiveWithBalancePersonalAll
        End Select
        lstObj.Sort()
        Return lstObj
    End Function
    Public Shared Function GetListAll() As List(Of clsGXContacts)
        Dim lstObj As List(Of clsGXContacts) = prvGXContacts.GetListAll
        lstObj.Sort()
        Return lstObj
    End Function
    Public Shared Function GetContact(ByVal strContactID As String) As clsGXContacts
        Return prvGXContacts.GetByKey(strContactID)
    End Function
	Public Shared Function GetContactGeneralDisplayName(ByVal strContactID As String) As String
        Dim objContact As clsGXContacts = prvGXContacts.GetByKey(strContactID)
        ' An unknown ID gives an empty name instead of Nothing.
        If objContact Is Nothing Then Return String.Empty
        Return objContact.ListName
    End Function
    ''' <summary>
    ''' Each contact type keeps its own string in a shared field. A type outside the three returns
    ''' empty here and is ignored by SetLastCardString.
    ''' </summary>
    Public Shared Function GetLastCardString(ByVal intContactType As mgrGXStatic.genmContactType) As String
        Select Case intContactType
            Case mgrGXStatic.genmContactType.Customer
                Return mstrLastCustomer
            Case mgrGXStatic.genmContactType.Personal
                Return mstrLastPersonal
            Case mgrGXStatic.genmContactType.Supplier
                Return mstrLastSupplier
        End Select
        Return String.Empty
    End Function
    Public Shared Sub SetLastCardString(ByVal intContactType As mgrGXStatic.genmContactType, ByVal strContactString As String)
        Select Case intContactType
            Case mgrGXStatic.genmContactType.Customer
                mstrLastCustomer = strContactString
            Case mgrGXStatic.genmContactType.Personal
                mstrLastPersonal = strContactString
            Case mgrGXStatic.genmContactType.Supplier
                mstrLastSupplier = strContactString
        End Select
    End Sub
    ''' <summary>
    ''' Builds ID and list-name items for every contact except the excluded ID, then sorts them with
    ''' the item type's own comparison.
    ''' </summary>
    Public Shared Function GetMergeContactsAsListItems(ByVal strContactToExclude As String) As List(Of GARDENIA.AEListItemString)
        Dim lstContacts As New List(Of GARDENIA.AEListItemString)
        For Each obj As clsGXContacts In prvGXContacts.GetListAll
            If obj.ContactID <> strContactToExclude Then lstContacts.Add(New GARDENIA.AEListItemString(obj.ContactID, obj.ListName))
        Next
        lstContacts.Sort()
        Return lstContacts
    End Function
	Public Shared Function InsertContact(ByRef obj As clsGXContacts) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				If Not obj.IsValidForInsert Then Return False
				prvGXContacts.Insert(obj)
				T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
	Public Shared Function UpdateContact(ByRef obj As clsGXContacts) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				If Not obj.IsValidForUpdate Then Return False
				prvGXContacts.Update(obj)
				T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
	Public Shared Function DeleteContact(ByRef obj As clsGXContacts) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				If Not obj.IsValidForDelete Then Return False
				prvGXContacts.Delete(obj)
				T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' Order matters: prvGXContacts.Merge runs with both IDs first, then the source is deleted,
	''' then the target absorbs values and is updated, and Commit comes last. Any False or exception
	''' leaves before Commit.
	''' </summary>
	Public Shared Function MergeContacts(ByRef objMergeFrom As clsGXContacts, ByVal objMergeTo As clsGXContacts) As Boolean
		Try
			Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
				If Not prvGXContacts.Merge(objMergeFrom.ContactID, objMergeTo.ContactID) Then Return False
				' Validation comes after Merge, so a source that cannot be deleted still aborts
				' before Commit.
				If Not objMergeFrom.IsValidForDelete Then Return False
				prvGXContacts.Delete(objMergeFrom)
				' Target values win, and the source fills only the fields the target leaves empty,
				' through the MergeElement overload for each type.
				objMergeTo.IsActiveCustomer = MergeElement(objMergeFrom.IsActiveCustomer, objMergeTo.IsActiveCustomer)
				objMergeTo.IsActiveSupplier = MergeElement(objMergeFrom.IsActiveSupplier, objMergeTo.IsActiveSupplier)
				objMergeTo.IsActivePersonal = MergeElement(objMergeFrom.IsActivePersonal, objMergeTo.IsActivePersonal)
                ' Example: a target CreditLimit of 0 and a source of 500 gives 500, while a target
                ' of 200 keeps 200.
                objMergeTo.CreditLimit = MergeElement(objMergeFrom.CreditLimit, objMergeTo.CreditLimit)
                objMergeTo.LastReceivablesStatementDate = MergeElement(objMergeFrom.LastReceivablesStatementDate, objMergeTo.LastReceivablesStatementDate)
                ' The target keeps its own ID unless that ID is blank.
                objMergeTo.ContactID = MergeElement(objMergeFrom.ContactID, objMergeTo.ContactID)
				objMergeTo.FirstName = MergeElement(objMergeFrom.FirstName, objMergeTo.FirstName)
				objMergeTo.LastName = MergeElement(objMergeFrom.LastName, objMergeTo.LastName)
				objMergeTo.CompanyName = MergeElement(objMergeFrom.CompanyName, objMergeTo.CompanyName)
				objMergeTo.ChequeDisplayName = MergeElement(objMergeFrom.ChequeDisplayName, objMergeTo.ChequeDisplayName)
				objMergeTo.Address1 = MergeElement(objMergeFrom.Address1, objMergeTo.Address1)
				objMergeTo.Address2 = MergeElement(objMergeFrom.Address2, objMergeTo.Address2)
				objMergeTo.City = MergeElement(objMergeFrom.City, objMergeTo.City)
				objMergeTo.Province = MergeElement(objMergeFrom.Province, objMergeTo.Province)
				objMergeTo.PostalCode = MergeElement(objMergeFrom.PostalCode, objMergeTo.PostalCode)
				objMergeTo.PhoneNumber = MergeElement(objMergeFrom.PhoneNumber, objMergeTo.PhoneNumber)
				objMergeTo.CellPhoneNumber = MergeElement(objMergeFrom.CellPhoneNumber, objMergeTo.CellPhoneNumber)
				objMergeTo.FaxNumber = MergeElement(objMergeFrom.FaxNumber, objMergeTo.FaxNumber)
				objMergeTo.EMail = MergeElement(objMergeFrom.EMail, objMergeTo.EMail)
				objMergeTo.ContactName = MergeElement(objMergeFrom.ContactName, objMergeTo.ContactName)
				objMergeTo.Notes = MergeElement(objMergeFrom.Notes, objMergeTo.Notes)
				objMergeTo.DefaultIncomeAccountID = MergeElement(objMergeFrom.DefaultIncomeAccountID, objMergeTo.DefaultIncomeAccountID)
				objMergeTo.DefaultExpenseAccountID = MergeElement(objMergeFrom.DefaultExpenseAccountID, objMergeTo.DefaultExpenseAccountID)
				' The combined target must pass update validation before it is written.
				If Not objMergeTo.IsValidForUpdate Then Return False
                prvGXContacts.Update(objMergeTo)
                ' Preferences are reloaded inside the transaction, before Commit.
                mgrGXPreferences.Refresh()

                T.Commit()
			End Using
		Catch ex As Exception
			SetError(ex)
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' Whitespace-only counts as empty, so a target of two spaces yields the source string. A
	''' Nothing target throws on Trim, which MergeContacts turns into False through its Catch.
	''' </summary>
	Private Shared Function MergeElement(ByVal strFrom As String, ByVal strTo As String) As String
		If strTo.Trim.Length = 0 Then
			Return strFrom
		Else
			Return strTo
		End If
	End Function
	''' <summary>
	''' A date equal to cndtEmptyDate counts as unset and takes the source date.
	''' </summary>
	Private Shared Function MergeElement(ByVal dtmFrom As Date, ByVal dtmTo As Date) As Date
		If dtmTo <> glbConstants.cndtEmptyDate Then
			Return dtmTo
		Else
			Return dtmFrom
		End If
	End Function
	''' <summary>
	''' Any nonzero target, negative included, is kept; only zero takes the source value.
	''' </summary>
	Private Shared Function MergeElement(ByVal decFrom As Decimal, ByVal decTo As Decimal) As Decimal
		If decTo <> 0 Then
			Return decTo
		Else
			Return decFrom
		End If
	End Function
	''' <summary>
	''' Acts as a logical OR: a flag set on either contact stays set on the target.
	''' </summary>
	Private Shared Function MergeElement(ByVal blnFrom As Boolean, ByVal blnTo As Boolean) As Boolean
		If blnTo Then
			Return blnTo
		Else
			Return blnFrom
		End If
	End Function
    Public Shared Function IsDuplicate(obj As clsGXContacts) As Boolean
        ' Passes the whole object to prvGXContacts for the duplicate check, with no validation or
        ' transaction here.
        Return prvGXContacts.IsDuplicate(obj)
    End Function

End Class
