' Shared methods over prvGXContacts for reading contacts, filling combo boxes and writing
' contacts, with each write run in its own transaction. Insert, update, delete and merge validate
' inside that transaction and return False without committing on failure. Exceptions are passed to
' glbError and also return False. Three shared fields remember the last card string per contact
' type for the lifetime of the process.
Namespace AEDB
Friend Class mgrGXContacts
    ''' <summary>
    ''' Held per contact type and shared by every caller in the process.
    ''' </summary>
    Private Shared mstrLastCustomer As String = String.Empty
    Private Shared mstrLastSupplier As String = String.Empty
    Private Shared mstrLastPersonal As String = String.Empty

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXContacts)
        Return prvGXContacts.GetDictionaryAll()
    End Function
    ''' <summary>
    ''' Retrieves the active contacts of the given type
    ''' </summary>
    Public Shared Function GetActiveListByContactType(ByVal enmContactType As mgrGXStatic.genmContactType) As List(Of clsGXContacts)
        Select Case enmContactType
            Case mgrGXStatic.genmContactType.Customer
                Return prvGXContacts.GetListActiveCustomerAll()
            Case mgrGXStatic.genmContactType.Supplier
                Return prvGXContacts.GetListActiveSupplierAll()
            ' Any type other than Customer or Supplier, Personal included, gets the active
            ' personal list.
            Case Else
                Return prvGXContacts.GetListActivePersonalAll()
        End Select
    End Function
    Public Shared Function GetListAll() As List(Of clsGXContacts)
        Return prvGXContacts.GetListAll()
    End Function

    Public Shared Function GetContact(ByVal intContactID As String) As clsGXContacts
        Return prvGXContacts.GetByKey(intContactID)
    End Function
    Public Shared Function GetContactGeneralDisplayName(ByVal strContactID As String) As String
        Dim objContact As clsGXContacts

        objContact = prvGXContacts.GetByKey(strContactID)
        ' An unknown ID yields an empty display name instead of Nothing.
        If objContact Is Nothing Then Return String.Empty
        Return objContact.GeneralDisplayName
    End Function
    ''' <summary>
    ''' Types other than the three handled return an empty string; SetLastCardString ignores them.
    ''' </summary>
    Public Shared Function GetLastCardString(ByVal intContactType As mgrGXStatic.genmContactType) As String
        Select Case intContactType
            Case mgrGXStatic.genmContactType.Customer
                Return mstrLastCustomer
            Case mgrGXStatic.genmContactType.Supplier
                Return mstrLastSupplier
            Case mgrGXStatic.genmContactType.Personal
                Return mstrLastPersonal
            Case Else
                Return String.Empty
        End Select
    End Function
    Public Shared Sub SetLastCardString(ByVal intContactType As mgrGXStatic.genmContactType, _
                                ByVal strContactString As String)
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
    ''' Fills the combo with ID/display-name pairs of all contacts except one; an ID matching no
    ''' contact excludes none.
    ''' </summary>
    Public Shared Sub LoadContactCombo(ByRef cbo As ComboBox, _
                                ByVal strContactToExclude As String)
        Dim arr As New ArrayList

        For Each objContact As clsGXContacts In prvGXContacts.GetListAll()
            If objContact.ContactID = strContactToExclude Then Continue For
            arr.Add(New agxListItemString(objContact.ContactID, objContact.GeneralDisplayName))
        Next
        ' Display and value members are set before DataSource so the binding picks them up.
        cbo.DisplayMember = "Text"
        cbo.ValueMember = "ID"
        cbo.DataSource = arr
    End Sub

    Public Shared Function InsertContact(ByRef obj As clsGXContacts) As Boolean
        Dim objTransaction As clsDbTransaction

        Try
            objTransaction = glbConnections.Connection.CreateTransaction()
            Using objTransaction
                ' Validation runs inside the open transaction, so a False result leaves nothing
                ' committed.
                If Not obj.IsValidForInsert() Then Return False
                prvGXContacts.Insert(obj)
                objTransaction.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
    Public Shared Function UpdateContact(ByRef obj As clsGXContacts) As Boolean
        Dim objTransaction As clsDbTransaction

        Try
            objTransaction = glbConnections.Connection.CreateTransaction()
            Using objTransaction
                If Not obj.IsValidForUpdate() Then Return False
                prvGXContacts.Update(obj)
                objTransaction.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
    Public Shared Function DeleteContact(ByRef obj As clsGXContacts) As Boolean
        Dim objTransaction As clsDbTransaction

        Try
            objTransaction = glbConnections.Connection.CreateTransaction()
            Using objTransaction
                If Not obj.IsValidForDelete() Then Return False
                prvGXContacts.Delete(obj)
                objTransaction.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Folds objMergeFrom into objMergeTo in one transaction. prvGXContacts.Merge runs first, then
    ''' the source contact is deleted, then its flags and credit limit are combined into the target
    ''' before the target is updated.
    ''' </summary>
    Public Shared Function MergeContacts(ByRef objMergeFrom As clsGXContacts, _
                                         ByVal objMergeTo As clsGXContacts) As Boolean
        Dim objTransaction As clsDbTransaction

        Try
            objTransaction = glbConnections.Connection.CreateTransaction()
            Using objTransaction
                If Not prvGXContacts.Merge(objMergeFrom.ContactID, objMergeTo.ContactID) Then Return False
                If Not objMergeFrom.IsValidForDelete() Then Return False
                prvGXContacts.Delete(objMergeFrom)
                'Merge Contact info
                If objMergeFrom.IsActiveCustomer Then objMergeTo.IsActiveCustomer = True
                If objMergeFrom.IsActiveSupplier Then objMergeTo.IsActiveSupplier = True
                If objMergeFrom.IsActivePersonal Then objMergeTo.IsActivePersonal = True
                ' The credit limit is copied only when the target has none. Source 5000 and target
                ' 0 gives 5000; source 5000 and target 1000 keeps 1000.
                If objMergeFrom.CreditLimit > 0 And objMergeTo.CreditLimit = 0 Then objMergeTo.CreditLimit = objMergeFrom.CreditLimit
                ' objMergeTo has already been changed in memory, so a False result here leaves the
                ' caller's object altered even though nothing is committed.
                If Not objMergeTo.IsValidForUpdate() Then Return False
                prvGXContacts.Update(objMergeTo)
                ' Preferences are refreshed before the commit, still inside the transaction.
                mgrGXPreferences.Refresh()
                objTransaction.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
    Public Shared Function IsDuplicate(obj As clsGXContacts) As Boolean
        ' Delegates entirely to the provider's duplicate check.
        Return prvGXContacts.IsDuplicate(obj)
    End Function

End Class
End Namespace
