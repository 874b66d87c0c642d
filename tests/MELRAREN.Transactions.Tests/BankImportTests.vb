Imports System.IO

''' <summary>
''' A bank statement (QFX) imported as frmTransactionImport imports it: read by
''' utlOFX.ReadFile, matched against the bank account's entries by MatchTransactions, and a line
''' with no entry entered as its LaunchTransaction hands it to the entry screen (bank-import mode:
''' the statement's FITID goes with the new transaction).
''' </summary>
Public Class BankImportTests

    ''' <summary>A small statement of the bank account: one STMTTRN a (date, amount, FITID, name, memo).</summary>
    Private Shared Function Statement(ByVal ParamArray arrLines As (strDate As String, strAmount As String, strFitid As String, strName As String, strMemo As String)()) As String
        Dim strLines As String = String.Concat(arrLines.Select(Function(x) "<STMTTRN><TRNTYPE>OTHER<DTPOSTED>" & x.strDate & "120000<TRNAMT>" & x.strAmount & "<FITID>" & x.strFitid &
                                                                    "<NAME>" & x.strName & If(x.strMemo = "", "", "<MEMO>" & x.strMemo) & "</STMTTRN>" & vbLf))
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "MELRAREN.Statement." & Guid.NewGuid().ToString("N") & ".qfx")
        File.WriteAllText(strFile, "OFXHEADER:100" & vbLf & "DATA:OFXSGML" & vbLf & vbLf & "<OFX><BANKMSGSRSV1><STMTTRNRS><STMTRS><CURDEF>CAD" & vbLf &
                                   "<BANKACCTFROM><BANKID>001<ACCTID>12345-678<ACCTTYPE>CHECKING</BANKACCTFROM>" & vbLf &
                                   "<BANKTRANLIST><DTSTART>20250501<DTEND>20250531" & vbLf & strLines & "</BANKTRANLIST>" & vbLf &
                                   "<LEDGERBAL><BALAMT>1234.50<DTASOF>20250531</LEDGERBAL></STMTRS></STMTTRNRS></BANKMSGSRSV1></OFX>")
        Return strFile
    End Function

    ''' <summary>Runs fncJob while each program message box it shows is answered OK; its result and the messages shown.</summary>
    Private Shared Function Answering(ByVal fncJob As Func(Of Boolean)) As (blnResult As Boolean, arrMessages As String())
        Dim lst As New List(Of String)
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     For Each frm As frmMessageAutoSize In Application.OpenForms.OfType(Of frmMessageAutoSize)().ToList()
                                         If frm.Visible AndAlso frm.DialogResult = DialogResult.None Then
                                             lst.Add(frm.lblMessage.Text)
                                             frm.DialogResult = DialogResult.OK
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            Dim blnResult As Boolean = fncJob()
            Return (blnResult, lst.ToArray())
        End Using
    End Function

    ''' <summary>An entry on the bank account, as the entry screen saves it; its ID.</summary>
    Private Shared Function Entry(ByVal strType As String, ByVal dtmDate As Date, ByVal decAmount As Decimal, ByVal strDescription As String, ByVal strFitid As String) As String
        Dim objProcess As New mgrGXTransactionsProcess
        Assert.True(objProcess.ProcessTransaction(New clsGXMemorizedTransactions With {.TransactionType = strType, .ScreenEnteredWith = "EN", .BankAccountID = EntryTests.Account(101000).AccountID,
            .TransactionDate = dtmDate, .Description = strDescription, .Amount = decAmount, .Fitid = strFitid},
            New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1, .TransactionDetailType = If(strType = "D", "I", "E"),
                .AccountID = EntryTests.Account(If(strType = "D", 441000, 506000)).AccountID, .Description = strDescription, .Amount = decAmount, .Total = decAmount}}, ""), glbError.ErrorMessage)
        Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorMessage)
        Return objProcess.GetHeader.TransactionID
    End Function

    ''' <summary>
    ''' A 500.00 deposit entered by hand and a 120.00 cheque brought in from an earlier statement
    ''' (its FITID kept): on the new statement the cheque's line is found by its FITID (already in
    ''' the books), the deposit is offered for the 500.00 line but only once when the statement
    ''' carries two such lines, and the 45.50 fuel line, entered from the statement, is then found
    ''' by its FITID too.
    ''' </summary>
    <Fact>
    Public Sub Statement_IsMatchedToTheBooks_AndALineEnteredFromItIsFoundByItsFITID()
        Using objFile As New NewDataFile
            Dim strBank As String = EntryTests.Account(101000).AccountID
            Dim strDeposit As String = Entry("D", New Date(2025, 5, 3), 500D, "Hay", "")
            Dim strCheque As String = Entry("W", New Date(2025, 5, 5), 120D, "Feed", "F2")
            Dim strFile As String = Statement(("20250503", "500.00", "F1", "Hay sale", ""), ("20250503", "500.00", "F4", "Hay sale", ""),
                                              ("20250505", "-120.00", "F2", "Cheque 7", ""), ("20250510", "-45.50", "F3", "Co-op", "Fuel &amp; oil"))
            Try
                Dim objOFX As New utlOFX
                Assert.True(objOFX.ReadFile(strFile))
                Assert.Equal(("12345-678", 1234.5D, 4), (objOFX.BankAccountName, objOFX.StatementBalance, objOFX.Transactions.Count))
                objOFX.MatchTransactions(strBank)
                Dim Matches = Function() objOFX.Transactions.Select(Function(x) x.Fitid & " " & If(x.ActualTransaction?.TransactionID, "-") & " " & If(x.PossibleTransaction?.TransactionID, "-")).ToArray()
                Assert.Equal({"F1 - " & strDeposit, "F4 - -", "F2 " & strCheque & " -", "F3 - -"}, Matches())

                ' The fuel line as LaunchTransaction hands it to the entry screen: the amount's sign
                ' gives the type, the name and memo the description.
                Dim objLine As clsOFXTransaction = objOFX.Transactions.Single(Function(x) x.Fitid = "F3")
                Assert.Equal((New Date(2025, 5, 10), "Co-op Fuel & oil"), (objLine.TransDate, objLine.VendorName))
                Dim strFuel As String = Entry(If(objLine.Amount > 0D, "D", "W"), objLine.TransDate, Math.Abs(objLine.Amount), objLine.VendorName, objLine.Fitid)
                objOFX.MatchTransactions(strBank)
                Assert.Equal({"F1 - " & strDeposit, "F4 - -", "F2 " & strCheque & " -", "F3 " & strFuel & " -"}, Matches())
                Assert.Equal(334.5D, EntryTests.Balance(101000))
            Finally
                File.Delete(strFile)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' A statement with no lines, and one with a line whose amount cannot be read, are refused
    ''' with the screen's message for each (answered here).
    ''' </summary>
    <Fact>
    Public Sub EmptyOrUnreadableStatement_IsRefusedWithItsMessage()
        Using objFile As New NewDataFile
            For Each objCase In {(Statement(), utlMsgBase.OFX.ErNoRecordsFound), (Statement(("20250503", "5OO.00", "F1", "Hay sale", "")), utlMsgBase.OFX.OFXInvalidFile)}
                Try
                    Dim objOFX As New utlOFX
                    Dim objRead = Answering(Function() objOFX.ReadFile(objCase.Item1))
                    Assert.False(objRead.blnResult)
                    Assert.Equal({utlMsg.GetString(objCase.Item2, "", "", "")}, objRead.arrMessages)
                Finally
                    File.Delete(objCase.Item1)
                End Try
            Next
        End Using
    End Sub

End Class
