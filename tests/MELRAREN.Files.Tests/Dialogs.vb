Imports System.IO

' The tests share the program's static state (the open data file, settings caches): one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the file tests share: the program's message boxes answered while a job runs, and a
''' deposit entered as the transaction screen enters it.
''' </summary>
Friend Module Dialogs

    ''' <summary>
    ''' Runs subJob while every message box it shows is answered: enmAnswer when given, else its
    ''' default button (Yes, OK). Returns how many were answered.
    ''' </summary>
    Friend Function Answering(ByVal subJob As Action, Optional ByVal enmAnswer As DialogResult = DialogResult.None) As Integer
        Dim intCount As Integer = 0
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick,
                Sub()
                    For Each frmMessage As frmMessageAutoSize In Application.OpenForms.OfType(Of frmMessageAutoSize)().ToList()
                        If Not frmMessage.Visible Then Continue For
                        intCount += 1
                        If enmAnswer = DialogResult.None Then frmMessage.AcceptButton.PerformClick() Else frmMessage.DialogResult = enmAnswer
                    Next
                End Sub
            tmr.Start()
            subJob()
        End Using
        Return intCount
    End Function

    ''' <summary>A deposit of the owner's money into the bank, as the transaction screen enters it.</summary>
    Friend Function InsertDeposit(ByVal dtmDate As Date) As Boolean
        Dim objProcess As New mgrGXTransactionsProcess
        Dim objHeader As New clsGXMemorizedTransactions With {.BankAccountID = mgrGXAccounts.GetAccountByAccountNumber(101000).AccountID,
            .TransactionDate = dtmDate, .Description = "Owner's money", .ScreenEnteredWith = "EN", .TransactionType = "D"}
        Dim objLine As New clsGXMemorizedTransactionDetails With {.AccountID = mgrGXAccounts.GetAccountByAccountNumber(301000).AccountID,
            .Description = "Owner's money", .TransactionDetailType = "Q", .Amount = 10D, .Total = 10D}
        Assert.True(objProcess.ProcessTransaction(objHeader, New List(Of clsGXMemorizedTransactionDetails) From {objLine}, ""), glbError.ErrorMessage)
        Return mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails)
    End Function

    Friend Function TransactionCount() As Integer
        Return prvGXTransactions.GetListAll().Count
    End Function

    ''' <summary>A new empty folder in the temp folder.</summary>
    Friend Function NewFolder() As String
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "MELRAREN.Files." & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strFolder)
        Return strFolder
    End Function

End Module
