Imports System.IO

''' <summary>
''' Contacts and employees from Simply Accounting and QuickBooks export files, read by the
''' managers frmCompetitorWizard reads them with and saved as its Save saves them.
''' </summary>
Public Class CompetitorImportTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile
    Private ReadOnly mstrFile As String = Path.Combine(Path.GetTempPath(), "MELRAREN.Misc." & Guid.NewGuid().ToString("N") & ".txt")

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
        If File.Exists(mstrFile) Then File.Delete(mstrFile)
    End Sub

    <Fact>
    Public Sub SimplyCustomersAndEmployees()
        File.WriteAllText(mstrFile, "Simply,Export,Customers" & vbCrLf & "Customer,Contact,..." & vbCrLf &
                                    """Smith, John"",Mary,12 Main St,,Regina,SK,Canada,S4P 1A1,3065550101,,,john@example.com,,CAD," & vbCrLf &
                                    "Prairie Seeds,,,,Saskatoon,SK,,,,,,,,," & vbCrLf)
        Dim objContacts As IAEDataExternal(Of clsGXContacts) = New mgrSimplyContacts
        Dim lst = objContacts.GetList(mstrFile, mgrGXStatic.genmContactType.Customer)
        Assert.NotNull(lst)
        Assert.Equal({"John", "Smith", "John Smith", "Regina", "john@example.com"}, {lst(0).FirstName, lst(0).LastName, lst(0).ChequeDisplayName, lst(0).City, lst(0).EMail})
        Assert.True(lst(0).IsActiveCustomer)
        Assert.Equal("Prairie Seeds", lst(1).CompanyName)
        For Each objContact In lst
            Assert.False(mgrGXContacts.IsDuplicate(objContact))
            Assert.True(mgrGXContacts.InsertContact(objContact), glbError.ErrorCode & " " & glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        Next
        Assert.Equal("Smith", mgrGXContacts.GetContact(lst(0).ContactID).LastName)
        ' The same file again: the wizard's duplicate check finds the contacts.
        Assert.All(New mgrSimplyContacts().GetList(mstrFile, mgrGXStatic.genmContactType.Customer), Sub(x) Assert.True(mgrGXContacts.IsDuplicate(x), x.ListName))
        ' A customer file read as vendors is refused.
        objContacts = New mgrSimplyContacts
        Assert.Null(objContacts.GetList(mstrFile, mgrGXStatic.genmContactType.Supplier))
        Assert.Equal(CInt(utlMsgBase.frmCompetitorWizardSimply.ErNotSupplierFile), objContacts.intError)

        File.WriteAllText(mstrFile, "Simply,Export,Employees" & vbCrLf & "Employee,..." & vbCrLf &
                                    "Jane Doe,1 Farm Rd,,Regina,SK,S4P 1A1,3065550102,,046454286,03/15/1980,04/01/2024,SK,26" & vbCrLf)
        Dim objEmployees As IAEDataExternal(Of clsGXEmployees) = New mgrSimplyEmployees
        Dim lstEmployees = objEmployees.GetList(mstrFile)
        Assert.NotNull(lstEmployees)
        With lstEmployees.Single()
            Assert.Equal({"Jane", "Doe", "046454286"}, {.FirstName, .LastName, .SIN})
            Assert.Equal(#3/15/1980#, .DateOfBirth)
        End With
        ' As the wizard's Save: the next employee number, the vacation pay account picked (with no
        ' employee yet there is no default: the salary's expense account), the chosen pay type.
        Dim objSalary = prvGXPayTypes.GetListAll().First(Function(x) x.Description = "Salary (Arm's Length)")
        Dim strSalary As String = objSalary.PayTypeID
        lstEmployees(0).EmployeeNumber = CStr(mgrGXEmployees.GetNextEmployeeNumber())
        lstEmployees(0).VacationPayExpenseAccountID = objSalary.ExpenseAccountID
        Assert.True(mgrGXEmployees.AddFromImport(lstEmployees(0), strSalary), glbError.ErrorCode & " " & glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        Assert.Equal(strSalary, mgrGXEmployees.GetPayTypesList(lstEmployees(0).EmployeeID).Single().PayTypeID)
        ' A contact file read as employees is refused.
        File.WriteAllText(mstrFile, "Simply,Export,Customers" & vbCrLf)
        objEmployees = New mgrSimplyEmployees
        Assert.Null(objEmployees.GetList(mstrFile))
        Assert.Equal(CInt(utlMsgBase.frmCompetitorWizardSimply.ErNotEmployeesFile), objEmployees.intError)
    End Sub

    <Fact>
    Public Sub QuickbooksVendorsAndEmployees()
        Dim strRow As String() = Enumerable.Repeat("", 23).ToArray()
        strRow(1) = "Ann" : strRow(3) = "Lee" : strRow(5) = "Regina" : strRow(6) = "SK" : strRow(11) = "Ann Lee" : strRow(12) = "12 Main St."
        File.WriteAllText(mstrFile, "Salutation" & vbTab & "First Name" & vbCrLf & String.Join(vbTab, strRow) & vbCrLf)
        Dim objContacts As IAEDataExternal(Of clsGXContacts) = New mgrQuickbooksContacts
        Dim lst = objContacts.GetList(mstrFile, mgrGXStatic.genmContactType.Supplier)
        Assert.NotNull(lst)
        ' The name repeated in the address is left out of it.
        With lst.Single()
            Assert.Equal({"Ann", "Lee", "Ann Lee", "12 Main St", ""}, {.FirstName, .LastName, .ChequeDisplayName, .Address1, .Address2})
            Assert.True(.IsActiveSupplier)
        End With
        Assert.True(mgrGXContacts.InsertContact(lst(0)), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        Assert.Equal("Lee", mgrGXContacts.GetContact(lst(0).ContactID).LastName)
        ' A file without the Salutation header is refused.
        File.WriteAllText(mstrFile, "Name" & vbTab & "First Name" & vbCrLf & String.Join(vbTab, strRow) & vbCrLf)
        objContacts = New mgrQuickbooksContacts
        Assert.Null(objContacts.GetList(mstrFile, mgrGXStatic.genmContactType.Customer))
        Assert.Equal(CInt(utlMsgBase.frmCompetitorWizardSimply.ErNotCustomerFile), objContacts.intError)

        ' Employees: an EMP line, completed by the QBP EMPLOYEE line of the same name.
        Dim strEmp As String() = Enumerable.Repeat("", 42).ToArray(), strQbp As String() = Enumerable.Repeat("", 31).ToArray()
        strEmp(0) = "EMP" : strEmp(1) = "Doe, Jane" : strEmp(5) = "1 Farm Rd" : strEmp(10) = "Regina" : strEmp(11) = "SK" : strEmp(14) = "046 454 286" : strEmp(21) = "Jane" : strEmp(23) = "Doe"
        strQbp(0) = "QBP EMPLOYEE" : strQbp(1) = "Doe, Jane" : strQbp(4) = "Monthly" : strQbp(6) = "SK" : strQbp(16) = "1980-03-15" : strQbp(17) = "2024-04-01" : strQbp(19) = "16129"
        File.WriteAllText(mstrFile, "!EMP" & vbCrLf & String.Join(vbTab, strEmp) & vbCrLf & String.Join(vbTab, strQbp) & vbCrLf)
        Dim objEmployees As IAEDataExternal(Of clsGXEmployees) = New mgrQuickbooksEmployees
        With objEmployees.GetList(mstrFile).Single()
            Assert.Equal({"Jane", "Doe", "046454286", "1 Farm Rd", "12"}, {.FirstName, .LastName, .SIN, .Address1, .PayCycle})
            Assert.Equal(#3/15/1980#, .DateOfBirth)
            Assert.Equal(16129D, .TD1ClaimFederal)
        End With
        ' A file with no EMP line holds no employees.
        File.WriteAllText(mstrFile, "!EMP" & vbCrLf)
        objEmployees = New mgrQuickbooksEmployees
        Assert.Null(objEmployees.GetList(mstrFile))
        Assert.Equal(CInt(utlMsgBase.frmCompetitorWizardSimply.ErNoEmployees), objEmployees.intError)
    End Sub

    ''' <summary>A QuickBooks employee's street that holds the last name inside a longer word stays whole.</summary>
    <Fact>
    Public Sub QuickbooksEmployeeStreetHoldingTheNameStaysWhole()
        Dim strEmp As String() = Enumerable.Repeat("", 42).ToArray()
        strEmp(0) = "EMP" : strEmp(1) = "Doe, Jane" : strEmp(5) = "1 Doeville Rd" : strEmp(10) = "Regina" : strEmp(11) = "SK" : strEmp(14) = "046 454 286" : strEmp(21) = "Jane" : strEmp(23) = "Doe"
        File.WriteAllText(mstrFile, "!EMP" & vbCrLf & String.Join(vbTab, strEmp) & vbCrLf)
        Assert.Equal("1 Doeville Rd", New mgrQuickbooksEmployees().GetList(mstrFile).Single().Address1)
    End Sub

End Class
