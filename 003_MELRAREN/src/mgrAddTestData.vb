' Test-data seeder that reads contacts from a fixed JSON file with Json.NET and inserts cloned
' copies of them through mgrGXContacts, once per repetition. Each copy gets a numbered last name,
' the miscellaneous income and expense accounts, and active customer and supplier flags.
Imports System.IO
Imports Newtonsoft.Json

Public Class mgrAddTestData

    Public Shared Sub Add500Contacts(ByVal intReps As Integer)
        Dim strJson As String
        Dim lstContacts As List(Of clsGXContacts)
        Dim objNewContact As clsGXContacts
        Dim objIncomeAccount As clsGXAccounts
        Dim objExpenseAccount As clsGXAccounts

        strJson = File.ReadAllText("C:\AgExpert\Analyst\Analyst\zOther\TestData\testContacts.json")
        lstContacts = JsonConvert.DeserializeObject(Of List(Of clsGXContacts))(strJson)

        objIncomeAccount = mgrGXAccounts.GetAccountFromText("miscellaneous", "I")
        objExpenseAccount = mgrGXAccounts.GetAccountFromText("miscellaneous", "E")

        ' The number of inserts is intReps times the file's contact count, whatever the method
        ' name says; rep 1 appends (5) to each last name and rep 2 appends (6), so names differ
        ' between reps. A failed insert shows the global error and the loop continues.
        For i = 1 To intReps
            For Each objOldContact In lstContacts
                objNewContact = objOldContact.Clone
                objNewContact.LastName &= String.Format(" ({0})", i + 4)
                objNewContact.DefaultIncomeAccountID = objIncomeAccount.AccountID
                objNewContact.DefaultExpenseAccountID = objExpenseAccount.AccountID
                objNewContact.IsActiveCustomer = True
                objNewContact.IsActiveSupplier = True
                objNewContact.ChequeDisplayName = objNewContact.FullName
                objNewContact.Language = "E"

                If mgrGXContacts.InsertContact(objNewContact) = False Then
                    glbError.ShowError()
                End If

            Next
        Next

    End Sub


End Class
