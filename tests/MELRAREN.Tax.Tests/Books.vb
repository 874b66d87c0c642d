Imports System.Reflection

''' <summary>
''' Entries recorded as the deposit and cheque screens record them, and what a report dialog's
''' Generate left in its viewer.
''' </summary>
Friend Module Books

    Public Function Account(ByVal intNumber As Integer) As clsGXAccounts
        Return mgrGXAccounts.GetAccountByAccountNumber(intNumber)
    End Function

    ''' <summary>
    ''' A deposit (D, income line I) or cheque (W, expense line E, or C for a capital asset) on
    ''' the bank with its taxes, or a contact's bill (P) or charge (R).
    ''' </summary>
    Public Sub Record(ByVal strType As String, ByVal dtmDate As Date, ByVal intAccount As Integer, ByVal decAmount As Decimal,
                      Optional ByVal decGST As Decimal = 0D, Optional ByVal decPST As Decimal = 0D,
                      Optional ByVal strCapitalAssetID As String = Nothing, Optional ByVal strDetailType As String = Nothing, Optional ByVal strContactID As String = Nothing)
        Dim objProcess As New mgrGXTransactionsProcess
        Assert.True(objProcess.ProcessTransaction(
            New clsGXMemorizedTransactions With {.TransactionType = strType, .ScreenEnteredWith = "EN", .BankAccountID = Account(101000).AccountID,
                                                 .ContactID = strContactID,
                                                 .TransactionDate = dtmDate, .Description = "Line", .Amount = decAmount + decGST + decPST},
            New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1,
                .TransactionDetailType = If(strDetailType, If(strType = "D", "I", "E")), .AccountID = Account(intAccount).AccountID, .Description = "Line",
                .Amount = decAmount, .Total = decAmount, .GSTAmount = decGST, .GSTUsed = If(decGST <> 0, "Y", "N"),
                .PSTAmount = decPST, .PSTUsed = If(decPST <> 0, "Y", "N"), .CapitalAssetID = strCapitalAssetID}}, ""), glbError.ErrorMessage)
        Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
    End Sub

    ''' <summary>Every uncoded income and expense account gets the T2042 line for other income or expenses.</summary>
    Public Sub CodeOtherAccountsForT2042()
        For Each obj As clsGXAccounts In prvGXAccounts.GetAccountListByNoT2042()
            obj.T2042CodeID = prvGXT2042Codes.GetIDFromStaticByCodeAndInsert(If(obj.TypeCode = "I", 9600, 9790))
            Assert.True(mgrGXAccounts.UpdateAccount(obj), glbError.ErrorMessage)
        Next
        Assert.True(mgrGXAccounts.CheckAccountsIncomeExpenseNoT2042())
    End Sub

    ''' <summary>Every uncoded income and expense account gets the T1163 code for other income or expenses.</summary>
    Public Sub CodeOtherAccountsForT1163()
        For Each obj As clsGXAccounts In prvGXAccounts.GetAccountListByNoT1163()
            obj.T1163CodeID = prvGXT1163Codes.GetIDFromStaticByCodeAndInsert(If(obj.TypeCode = "I", 9600, 9896))
            Assert.True(mgrGXAccounts.UpdateAccount(obj), glbError.ErrorMessage)
        Next
        Assert.True(mgrGXAccounts.CheckAccountsIncomeExpenseNoT1163())
    End Sub

    ''' <summary>The texts of a document's pages, one a line.</summary>
    Public Function PaperText(ByVal doc As GrapeCity.ActiveReports.Document.SectionDocument) As String
        Return String.Join(vbLf, doc.Pages.Cast(Of Object).Select(Function(p) p.ToString()))
    End Function

    ''' <summary>The document a report dialog's last Generate put in its viewer.</summary>
    Public Function PaperText(ByVal dlg As agxReportForm) As String
        Dim frm As frmReportViewer = GetType(agxReportViewer).GetProperty("mfrmReportAR", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg.ReportViewer)
        Return PaperText(frm.Viewer1.Document)
    End Function

    ''' <summary>The rows of the grid a grid report dialog's last Generate put in its viewer.</summary>
    Public Function GridRows(ByVal dlg As agxReportForm) As DataTable
        Dim frm As frmReportGrid2 = GetType(agxReportViewer).GetProperty("mfrmReportGrid", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg.ReportViewer)
        Return DirectCast(frm.flxReportControl.DataSource, DataTable)
    End Function

End Module
