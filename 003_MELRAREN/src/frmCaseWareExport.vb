''' <summary>
''' Writes the company's chart of accounts to a comma-separated ".cwe" text file next to the open
''' data file, with balances and, in one mode, every transaction detail line for the chosen fiscal
''' year. On load the form sets default options, builds the default output path and enables
''' controls. The export button turns the option buttons into one-letter codes and passes them, the
''' enterprise filter and the fiscal year to StartExport. StartExport writes one header line from
''' GetCompanyInfo, one line per account from DoCOA, then, in the transactions mode, one line per
''' detail from DoTransaction. The shared flags mbExporting and mbCancel let Done or a close request
''' cancel a running export; the loops check the flag after Application.DoEvents, and CancelExport
''' then deletes the partial file.
''' </summary>
Friend Class frmCaseWareExport

#Region "Member Variables"
    ''' <summary>
    ''' Set on the first change of the balances-only option, so its information message appears at
    ''' most once per form instance.
    ''' </summary>
    Private mbSummaryShown As Boolean
    ''' <summary>
    ''' True only while btnExport_Click is running StartExport; Done and FormClosing read it to turn
    ''' a close request into a cancel request.
    ''' </summary>
    Private mbExporting As Boolean
    ''' <summary>
    ''' Raised by Done or by closing during an export, checked on each pass of the export loops, and
    ''' reset by CancelExport.
    ''' </summary>
    Private mbCancel As Boolean
    ''' <summary>
    ''' Full output path: built in SetControls, replaced when the user edits the file box, written
    ''' by StartExport and deleted by CancelExport.
    ''' </summary>
    Private msExportFilename As String

    ''' <summary>
    ''' Forced onto both the default filename and any filename the user types.
    ''' </summary>
    Private Const mcstrCWOutfileExtension As String = ".cwe"

    ''' <summary>
    ''' The letter "A" is also used in btnExport_Click as the accrual method code, which DoCOA and
    ''' StartExport compare to the literal "A".
    ''' </summary>
    Private Const mcstrCWExportAccounts As String = "A"
    Private Const mcstrCWExportTransactions As String = "T"
    ''' <summary>
    ''' In DoTransaction, detail lines on accounts numbered above this are written with the
    ''' receivable or payable account number instead.
    ''' </summary>
    Private Const mcintCWMaxExpenseAcct As Integer = 599999

#End Region

    Private Sub CaseWareExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)

        ' initialization
        ' **************

        msExportFilename = String.Empty


        ' defaults
        ' ********
        optBalancesTransactions.Checked = True
        ' Checking balances-and-transactions fires its CheckedChanged handler, which also selects
        ' accrual; both defaults are set before Enable so the enabled state matches them.
        optAccrual.Checked = True

        ' load controls
        ' *************

        LoadEnterprises()

        ' Needs an open connection, since the default path comes from the connection's file name.
        SetControls()

        Enable()

        SetGUIStrings()

        mbExporting = False
    End Sub

    ''' <summary>
    ''' Default output is the data file's folder and base name with ".cwe", e.g. Books.dat in folder
    ''' D gives D\Books.cwe.
    ''' </summary>
    Private Sub SetControls()
        msExportFilename = utlCmn.PathCombine(System.IO.Path.GetDirectoryName(glbConnections.Connection.FileName), System.IO.Path.GetFileNameWithoutExtension(glbConnections.Connection.FileName) & mcstrCWOutfileExtension)
        ' The file picker is filtered to the export extension and starts in the data file's
        ' folder.
        filExport.AESetup(utlCmn.FileFilter(mcstrCWOutfileExtension), utlMsg.GetString(1796907340, "", "", ""), System.IO.Path.GetDirectoryName(glbConnections.Connection.FileName), False)
        filExport.Text = msExportFilename
    End Sub

    Private Sub optBalancesOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBalancesOnly.CheckedChanged
        ' The handler fires on both checking and unchecking, so the message shows on the first
        ' switch in either direction.
        If Not mbSummaryShown Then
            utlMsg.ShowInformation(1851967654, "", "")
            mbSummaryShown = True
        End If

        ' Balances-only is paired with the cash method, and balances-and-transactions with
        ' accrual.
        If optBalancesOnly.Checked Then
            optCash.Checked = True
        End If

        Enable()
    End Sub

    Private Sub optBalancesTransactions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBalancesTransactions.CheckedChanged
        If optBalancesTransactions.Checked Then
            optAccrual.Checked = True
        End If

        Enable()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        ' Accrual maps to "A" and cash to "C"; DoCOA and StartExport test for "A".
        Dim strAccountingMethod As String

        If optAccrual.Checked Then
            strAccountingMethod = mcstrCWExportAccounts
        Else
            strAccountingMethod = "C"
        End If

        Dim strExportType As String

        ' "A" exports balances only; "T" exports opening balances plus the year's transaction
        ' details.
        If optBalancesOnly.Checked Then
            strExportType = mcstrCWExportAccounts
        Else
            strExportType = mcstrCWExportTransactions
        End If

        Dim objFiscalYear As clsGXFiscalYears
        objFiscalYear = cboYear.AEGetFiscalYear

        ' Cleared so that, after a failure, only an error raised during this export is shown.
        glbError.ClearError()

        ' Set before StartExport so that Done clicks or close requests handled during DoEvents
        ' become cancel requests rather than closing the form.
        mbExporting = True
        btnExport.Enabled = False

        Dim bSuccess As Boolean = StartExport(strAccountingMethod, strExportType, cboEnterprise.AEValue, objFiscalYear)

        mbExporting = False

        ' DoCOA, DoTransaction and GetCompanyInfo show their own message and do not set glbError,
        ' and a cancel sets none, so those failures end here without a second message.
        If bSuccess Then
            utlMsg.ShowMessage(-1879530926, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
        Else
            If glbError.HasError Then
                glbError.ShowError()
            End If
        End If

        ' The form closes after every attempt; mbExporting is already False, so FormClosing lets
        ' it go.
        Me.Close()
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click

        ' If we are curently exporting cancel the export
        If mbExporting Then
            mbCancel = True
            Return
        End If

        Me.Close()
    End Sub

    Private Sub frmCaseWareExport_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while exporting and a cancel is requested instead; btnExport_Click
        ' closes the form once StartExport returns.
        If mbExporting Then
            mbCancel = True
            e.Cancel = True
        End If
    End Sub

    Private Function LoadEnterprises() As Boolean

        Dim objList As List(Of GARDENIA.AEListItemString)

        ' Active enterprises are listed with the AddAllTop option applied before the combo is set
        ' up.
        objList = mgrGXEnterprises.GetActiveAsListItems()

        mgrGXStatic.StSLoadComboApplyOptions(objList, mgrGXStatic.genmDropDownOptions.AddAllTop)

        Call cboEnterprise.AESetup(objList, True)

    End Function

    ''' <summary>
    ''' Cash method and enterprise choice are editable only for balances-only; with transactions
    ''' both are disabled because accrual is forced. The year combo is set up again on every call.
    ''' </summary>
    Private Sub Enable()

        optBalancesOnly.Enabled = True
        optBalancesTransactions.Enabled = True
        optAccrual.Enabled = True

        If optBalancesTransactions.Checked Then

            optCash.Enabled = False
            cboEnterprise.Enabled = False
        Else
            optCash.Enabled = True
            cboEnterprise.Enabled = True
        End If

        ' Keeps the export button disabled while an export runs.
        btnExport.Enabled = Not mbExporting
        cboYear.AESetup()

    End Sub

    ''' <summary>
    ''' Returns True only when the whole file is written; every failure or cancel path closes the
    ''' writer first and returns False.
    ''' </summary>
    Private Function StartExport(ByVal sAccountingMethod As String, ByVal sExportType As String, ByVal strEnterpriseID As String, ByVal objFiscalYear As clsGXFiscalYears) As Boolean

        Dim strLine As String = String.Empty
        Dim sw As System.IO.StreamWriter = Nothing

        Try

            ' Overwrites any existing file and writes UTF-8 without a byte order mark.
            sw = New System.IO.StreamWriter(msExportFilename, False, New System.Text.UTF8Encoding(False))

            strLine = GetCompanyInfo(objFiscalYear)

            ' An empty header means GetCompanyInfo caught an exception, so the export stops here.
            If Len(strLine) = 0 Then
                sw.Close()
                Return False
            End If

            sw.WriteLine(strLine)

            ' Add suspense account for net income
            Dim objCurrentEarningsAccount As New clsGXAccounts
            ' The current earnings account is left out of the account lines.
            objCurrentEarningsAccount = mgrGXMandatoryAccountSettings.Settings().GetCurrentEarningsAccount

            ' Get the list of Inventory Adjustment accounts
            Dim lstInvAdjAccounts As List(Of String)

            ' Accounts in this list are exported only under the accrual method.
            lstInvAdjAccounts = mgrGXAccounts.GetInventoryAdjustmentAccountIDs()

            ' Get list of expense accounts
            Dim lstAccounts As List(Of clsGXAccounts)
            lstAccounts = mgrGXAccounts.GetAllAccounts()

            Dim objAccount As clsGXAccounts

            ' Progress bar properties set
            Dim lngX As Integer

            barProgress.Visible = True
            barProgress.Value = 0
            ' The bar is forced to its maximum after the loops, whatever count the increments
            ' reached.
            barProgress.Maximum = lstAccounts.Count - 1
            lblProgressStatus.Text = utlMsg.GetString(-65042604, "", "", "")

            Dim dictBalances As Dictionary(Of String, clsGXAccountBalance)

            ' Transactions mode starts from opening balances; balances-only uses the cash balances
            ' for the whole fiscal year.
            If sExportType = mcstrCWExportTransactions Then
                dictBalances = mgrGXBalances.GetOpeningBalances(objFiscalYear)
            Else
                dictBalances = mgrGXBalances.GetAccountBalancesCash(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)
            End If

            For Each objAccount In lstAccounts
                lngX = lngX + 1

                ' 1121873 - Skip POS account
                If objAccount.ClassCode = "P" Then Continue For

                ' Current earnings and class "H" and "T" accounts get no line; class "D" and "S"
                ' accounts get a balance in DoCOA, the rest are written with 0.00.
                If objAccount.AccountID <> objCurrentEarningsAccount.AccountID And objAccount.ClassCode <> "H" And objAccount.ClassCode <> "T" Then

                    Dim bIsInvAdjustmentAcct As Boolean

                    bIsInvAdjustmentAcct = False

                    If lstInvAdjAccounts.Contains(objAccount.AccountID) Then
                        bIsInvAdjustmentAcct = True
                    End If

                    ' Under cash, an inventory adjustment account is skipped with no line written
                    ' and no bar increment; under accrual every remaining account is written.
                    If Not bIsInvAdjustmentAcct Or sAccountingMethod = "A" Then
                        strLine = DoCOA(objAccount, sExportType, strEnterpriseID, sAccountingMethod, dictBalances)
                        ' Nothing means DoCOA caught an exception and has already shown its
                        ' message.
                        If strLine Is Nothing Then
                            sw.Close()
                            Return False
                        End If
                        sw.WriteLine(strLine)

                        Me.barProgress.Increment(1)
                    End If
                End If

                ' Lets Done clicks and close requests run, which can set mbCancel part way through
                ' the loop.
                Application.DoEvents()

                If mbCancel Then

                    ' The writer is closed first so the file is no longer held open when
                    ' CancelExport deletes it.
                    sw.Close()
                    CancelExport()

                    Return False

                End If
            Next

            ' Only export balanced transactions pairs
            If sExportType = mcstrCWExportTransactions Then
                Dim objTrans As clsGXTransactions
                Dim lstTransactions As List(Of clsGXTransactions)
                Dim lstDetails As List(Of clsGXTransactionDetails)
                Dim objDetails As clsGXTransactionDetails

                ' Opening-balance transactions are skipped below because the opening balances are
                ' already in the account lines.
                lstTransactions = mgrGXTransactions.GetTransactionsByDate(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)

                barProgress.Value = 0
                ' The bar advances once per transaction, skipped ones included.
                barProgress.Maximum = lstTransactions.Count
                lblProgressStatus.Text = utlMsg.GetString(-261392896, "", "", "")

                For Each objTrans In lstTransactions

                    If Not objTrans.IsOpeningBalance Then

                        lstDetails = mgrGXTransactions.GetDetailsListForTransactionID(objTrans.TransactionID)

                        For Each objDetails In lstDetails
                            strLine = DoTransaction(objTrans, objDetails)
                            ' Nothing means DoTransaction caught an exception and has already
                            ' shown its message.
                            If strLine Is Nothing Then
                                sw.Close()
                                Return False
                            End If
                            sw.WriteLine(strLine)
                        Next

                    End If

                    Application.DoEvents()

                    If mbCancel Then

                        sw.Close()
                        CancelExport()

                        Return False

                    End If

                    Me.barProgress.Increment(1)
                Next
            End If

            ' Forces the bar to full and shows the completion text.
            Me.barProgress.Value = Me.barProgress.Maximum
            lblProgressStatus.Text = utlMsg.GetString(-1879530926, "", "", "")

            sw.Close()

        Catch excError As Exception

            If Not sw Is Nothing Then sw.Close()
            ' Stored in glbError so btnExport_Click shows it after StartExport returns False.
            glbError.SetError(excError, -1, "", "", "")

            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Builds one account line: "CA", account number, quoted description of at most 30 characters,
    ''' balance, type code, DR or CR, then fifteen 0.00 fields. Returns Nothing after showing a
    ''' message if an exception occurs.
    ''' </summary>
    Private Function DoCOA(ByVal objAcct As clsGXAccounts _
                         , ByVal sExportType As String _
                         , ByVal strEnterpriseID As String _
                         , ByVal sAccountingMethod As String _
                         , ByVal dicBalances As Dictionary(Of String, clsGXAccountBalance) _
                        ) As String
        Try
            Dim dValue As Decimal
            Dim intMonth As Integer
            Dim sSign As String
            Dim sName As String
            Dim sType As String

            Dim sbOutputLine As New System.Text.StringBuilder

            Dim dcEnterpriseSplitPercent As Decimal

            sbOutputLine.Append("CA,")
            ' An account with an empty ID yields an empty string, which StartExport writes as-is.
            If objAcct.AccountID = String.Empty Then Return ""

            sbOutputLine.AppendFormat("{0},", objAcct.AccountNumber)

            ' Quotes are doubled so the quoted field stays intact, e.g. 5" Pipe becomes 5"" Pipe.
            sName = objAcct.Description.Replace("""", """""") ' Strip illegal characters from description
            ' Truncation comes after escaping, so TrimSplitQuote drops half of a doubled quote cut
            ' at the 30th character.
            If sName.Length > 30 Then sName = TrimSplitQuote(sName.Substring(0, 30))
            If Len(sName) > 0 Then sbOutputLine.AppendFormat("""{0:30}""", sName)
            sbOutputLine.Append(",")

            dValue = 0

            ' Only class "D" and "S" accounts get a non-zero balance.
            Select Case objAcct.ClassCode
                Case "D", "S"

                    ' Balances-only: assets and liabilities always use Balance; income, expense
                    ' and equity of type "P" or "D" use Balance under accrual and CashBalance
                    ' under cash.
                    If sExportType = mcstrCWExportAccounts Then

                        Dim objAcctBal As clsGXAccountBalance
                        '***********
                        ' Opening Balance
                        objAcctBal = dicBalances.Item(objAcct.AccountID)

                        Select Case objAcctBal.AccountCategory

                            Case mgrGXStatic.genmAccountCategory.Assets
                                dValue = objAcctBal.Balance

                            Case mgrGXStatic.genmAccountCategory.Liabilities
                                dValue = objAcctBal.Balance

                            Case mgrGXStatic.genmAccountCategory.Equity

                                If objAcctBal.TypeCode = "P" Or objAcctBal.TypeCode = "D" Then
                                    If sAccountingMethod = "A" Then
                                        dValue = objAcctBal.Balance
                                    Else
                                        dValue = objAcctBal.CashBalance
                                    End If
                                Else
                                    dValue = objAcctBal.Balance
                                End If

                            Case mgrGXStatic.genmAccountCategory.Income, mgrGXStatic.genmAccountCategory.Expense

                                If sAccountingMethod = "A" Then
                                    dValue = objAcctBal.Balance
                                Else
                                    dValue = objAcctBal.CashBalance
                                End If

                        End Select

                        ' Scales by the enterprise's split percent, e.g. 1000.00 with a 25 percent
                        ' split gives 250.00. With no matching split the percent stays 0, so the
                        ' value becomes 0.00.
                        If strEnterpriseID <> "" Then
                            GetEnterpriseSplit(objAcct.AccountID, strEnterpriseID, dcEnterpriseSplitPercent)
                            dValue = dValue * (dcEnterpriseSplitPercent / 100)
                        End If

                    Else

                        ' Transactions mode: an account without an opening balance entry stays at
                        ' 0.00.
                        If dicBalances.Count > 0 Then
                            If dicBalances.ContainsKey(objAcct.AccountID) Then
                                dValue = dicBalances.Item(objAcct.AccountID).Balance
                                If strEnterpriseID <> "" Then
                                    GetEnterpriseSplit(objAcct.AccountID, strEnterpriseID, dcEnterpriseSplitPercent)
                                    dValue = dValue * (dcEnterpriseSplitPercent / 100)
                                End If
                            End If
                        End If
                    End If

                    ' Every category except assets and expense is negated, e.g. a liability
                    ' balance of 500 is written as -500.00.
                    If objAcct.AccountCategory <> mgrGXStatic.genmAccountCategory.Assets And objAcct.AccountCategory <> mgrGXStatic.genmAccountCategory.Expense Then
                        dValue = -dValue
                    End If

            End Select
            ' Two decimals, no grouping, in the app's neutral culture: 1234.5 gives 1234.50.
            sbOutputLine.AppendFormat("{0},", dValue.ToString("0.00", glbCulture.AppNeutral))

            ' Category type codes; categories not listed fall to "9".
            Select Case objAcct.AccountCategory

                Case mgrGXStatic.genmAccountCategory.Assets
                    sType = "1"
                Case mgrGXStatic.genmAccountCategory.Liabilities
                    sType = "2"
                Case mgrGXStatic.genmAccountCategory.Equity
                    sType = "3"
                Case mgrGXStatic.genmAccountCategory.Income
                    sType = "4"
                Case mgrGXStatic.genmAccountCategory.Expense
                    sType = "6"
                Case Else
                    sType = "9"
            End Select
            sbOutputLine.AppendFormat("{0},", sType)

            ' Normal side: assets, expense and unlisted categories are DR, the rest CR.
            Select Case objAcct.AccountCategory
                Case mgrGXStatic.genmAccountCategory.Assets
                    sSign = "DR"
                Case mgrGXStatic.genmAccountCategory.Liabilities
                    sSign = "CR"
                Case mgrGXStatic.genmAccountCategory.Equity
                    sSign = "CR"
                Case mgrGXStatic.genmAccountCategory.Income
                    sSign = "CR"
                Case mgrGXStatic.genmAccountCategory.Expense
                    sSign = "DR"
                Case Else
                    sSign = "DR"
            End Select
            sbOutputLine.AppendFormat("{0},", sSign)

            ' Export as 0 to prevent duplicate values when importing
            dValue = 0

            ' This one has the Slash Dollar
            sbOutputLine.AppendFormat("{0},", dValue.ToString("0.00", glbCulture.AppNeutral))

            ' "Unit" - we don't support units in Accounts - is always 0
            dValue = 0
            sbOutputLine.AppendFormat("{0},", dValue.ToString("0.00", glbCulture.AppNeutral))

            ' Monthly sum - only output if on transaction details
            dValue = 0
            ' Twelve monthly fields, always 0.00 here.
            For intMonth = 0 To 11
                sbOutputLine.AppendFormat("{0},", dValue.ToString("0.00", glbCulture.AppNeutral))
            Next

            ' Accumulated balance
            dValue = 0
            sbOutputLine.AppendFormat("{0}", dValue.ToString("0.00", glbCulture.AppNeutral))

            Return sbOutputLine.ToString

        Catch excError As Exception
            ' Returns Nothing, which StartExport treats as a reason to stop; glbError is not set.
            Call utlMsg.ShowMessage(excError.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            Return Nothing
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Builds the "C1" header: quoted name, two address lines and city line of at most 40
    ''' characters each (empty fields left blank), two empty fields, quoted phone, an empty field,
    ''' 12, then the fiscal year end as month,day,year fields.
    ''' </summary>
    Private Function GetCompanyInfo(ByVal objFiscalYear As clsGXFiscalYears) As String

        Dim strCompanyInfo As String = String.Empty
        Dim strTemp As String = String.Empty
        Dim strCityProvPostal As String = String.Empty

        Try

            With mgrGXBusinessInformation.Settings

                strCompanyInfo = "C1,"
                strTemp = .CompanyName.Replace("""", """""")
                ' Same escape, truncate and TrimSplitQuote steps as the account description, with
                ' a 40-character limit.
                If strTemp.Length > 40 Then strTemp = TrimSplitQuote(strTemp.Substring(0, 40))
                If Len(strTemp) > 0 Then strCompanyInfo = strCompanyInfo & """" & strTemp & """"

                strCompanyInfo = strCompanyInfo & ","
                strTemp = .Address1.Replace("""", """""")
                If strTemp.Length > 40 Then strTemp = TrimSplitQuote(strTemp.Substring(0, 40))
                If Len(strTemp) > 0 Then strCompanyInfo = strCompanyInfo & """" & strTemp & """"

                strCompanyInfo = strCompanyInfo & ","
                strTemp = .Address2.Replace("""", """""")
                If strTemp.Length > 40 Then strTemp = TrimSplitQuote(strTemp.Substring(0, 40))
                If Len(strTemp) > 0 Then strCompanyInfo = strCompanyInfo & """" & strTemp & """"

                strCompanyInfo = strCompanyInfo & ","

                ' City
                strTemp = .City
                ' Parts are joined as city, comma-space province, space postal code: Springfield,
                ' ON and A1A1A1 give "Springfield, ON A1A1A1".
                If Len(strTemp) > 0 Then strCityProvPostal = strTemp

                ' Prov
                strTemp = .Province
                If Len(strTemp) > 0 Then strCityProvPostal = strCityProvPostal & ", " & strTemp

                ' PostalCode
                strTemp = .PostalCode
                If Len(strTemp) > 0 Then strCityProvPostal = strCityProvPostal & " " & strTemp

                If Len(strCityProvPostal) > 0 Then
                    strCityProvPostal = strCityProvPostal.Replace("""", """""")
                    If strCityProvPostal.Length > 40 Then strCityProvPostal = TrimSplitQuote(strCityProvPostal.Substring(0, 40))
                    strCompanyInfo = strCompanyInfo & """" & strCityProvPostal & """"
                End If

                strCompanyInfo = strCompanyInfo & ","
                strCompanyInfo = strCompanyInfo & ","
                strCompanyInfo = strCompanyInfo & ","

                ' PhoneNumber
                If .PhoneNumber.Length > 6 Then
                    strTemp = String.Format("({0}){1}-{2}", .PhoneNumber.Substring(0, 3), .PhoneNumber.Substring(3, 3), .PhoneNumber.Substring(6))
                Else
                    strTemp = String.Empty
                End If
                ' Capped at 20 characters.
                If strTemp.Length > 20 Then strTemp = strTemp.Substring(0, 20)
                If Len(strTemp) > 0 Then strCompanyInfo = strCompanyInfo & """" & strTemp & """"

                strCompanyInfo = strCompanyInfo & ","
                strCompanyInfo = strCompanyInfo & ","
                strCompanyInfo = strCompanyInfo & "12" & ","

                Dim dtmDate As Date

                ' FiscalYearEnd
                dtmDate = objFiscalYear.FiscalYearEnd

                ' An unset year end is written as 00,00,0000.
                If dtmDate = Date.MinValue Then
                    strCompanyInfo = strCompanyInfo & "00,00,0000"
                Else
                    ' Month, day, year as three fields; DoTransaction writes its dates in day,
                    ' month, year order.
                    strCompanyInfo = strCompanyInfo & Format(dtmDate, "MM,dd,yyyy")
                End If

            End With

            Return strCompanyInfo

        Catch excError As Exception
            ' Falls through to return an empty string, which StartExport treats as a failed
            ' header.
            Call utlMsg.ShowMessage(excError.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Builds one detail line: "JE", quoted reference, date as day,month,year, period, journal
    ''' code, quoted description of at most 60 characters, account number, signed amount.
    ''' </summary>
    Private Function DoTransaction(ByVal objTrans As clsGXTransactions _
                                 , ByVal objDetails As clsGXTransactionDetails) As String
        Dim strDate As String
        Dim strTemp As String
        Dim strTransType As String
        Try

            strTransType = "JE"
            strTransType = strTransType & ","

            Dim strRef As String

            ' Reference (was invoice/memo)
            strRef = objTrans.Reference.Replace("""", """""")
            ' ReferenceInvoice1
            strTransType = strTransType & """" & strRef & """"
            strTransType = strTransType & ","

            ' Transaction Date
            strDate = Format(objTrans.TransactionDate, "dd,MM,yyyy")
            ' Ref Date
            strTransType = strTransType & strDate
            strTransType = strTransType & ","

            ' Period
            Dim intPeriod As Integer
            ' The period number comes from the fiscal year manager for the transaction date.
            intPeriod = mgrGXFiscalYears.GetPeriodForDateFix(objTrans.TransactionDate)
            strDate = intPeriod.ToString
            ' Period 1-12
            strTransType = strTransType & strDate
            strTransType = strTransType & ","

            Dim descodes As String
            descodes = objTrans.TransactionType

            ' Transaction type
            Select Case descodes
                Case "O" : strDate = "GJ"
                Case "W" : strDate = "CD"
                Case "D" : strDate = "CR"
                Case "I" : strDate = "IJ"
                Case "B" : strDate = "GJ"
                Case "P" : strDate = "PL"
                Case "R" : strDate = "SJ"
                Case "G" : strDate = "GJ"
                Case "E" : strDate = "PR"

            End Select

            strTransType = strTransType & strDate
            strTransType = strTransType & ","

            ' Description
            strTemp = objDetails.Description.Replace(vbNewLine, " ").Replace("""", """""")
            If strTemp.Length > 60 Then strTemp = TrimSplitQuote(strTemp.Substring(0, 60))
            ' Description
            strTransType = strTransType & """" & strTemp & """"
            strTransType = strTransType & ","

            ' Account Number
            Dim objAcct As clsGXAccounts
            objAcct = mgrGXAccounts.GetAccount(objDetails.AccountID)

            strTemp = objAcct.AccountNumber
            ' Example: account 600000 is above the limit, so an active customer's line uses the
            ' receivable account number and an active supplier's the payable one.
            If objAcct.AccountNumber > mcintCWMaxExpenseAcct Then
                ' get appropriate ARAP acct 
                Dim objContact As clsGXContacts
                objContact = mgrGXContacts.GetContact(objDetails.ContactID)

                If objContact.IsActiveCustomer Then
                    intPeriod = mgrGXMandatoryAccountSettings.Settings().GetAccountsReceivableAccount().AccountNumber
                    strTemp = intPeriod.ToString

                Else
                    If objContact.IsActiveSupplier Then
                        intPeriod = mgrGXMandatoryAccountSettings.Settings().GetAccountsPayableAccount().AccountNumber
                        strTemp = intPeriod.ToString
                    Else
                        ' A contact that is neither an active customer nor an active supplier is
                        ' written as 000000.
                        strTemp = "000000"
                    End If
                End If

            End If

            strTransType = strTransType & strTemp
            strTransType = strTransType & ","

            ' Amount
            strTemp = objDetails.Amount.ToString("0.00", glbCulture.AppNeutral)
            ' Credit-column details are negated: a 250 credit gives -250.00.
            If objDetails.Column = "C" Then
                strTemp = "-" & strTemp
            End If
            strTransType = strTransType & strTemp

            Return strTransType

        Catch excError As Exception
            Call utlMsg.ShowMessage(excError.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            ' Nothing tells StartExport to close the file and stop.
            Return Nothing
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Resets the flag so a later export is not cancelled at once, deletes the partial file and
    ''' shows the cancelled status.
    ''' </summary>
    Private Sub CancelExport()

        mbCancel = False

        System.IO.File.Delete(msExportFilename)

        Me.barProgress.Value = Me.barProgress.Maximum
        lblProgressStatus.Text = utlMsg.GetString(-322664744, "", "", "")

    End Sub

    Private Function TrimSplitQuote(ByVal strValue As String) As String
        ' Counts trailing quote characters; an odd count means truncation split a doubled quote,
        ' so the last one is dropped. Text ending ab" becomes ab, while ab"" is kept.
        Dim intQuotes As Integer = strValue.Length - strValue.TrimEnd(""""c).Length
        If intQuotes Mod 2 = 1 Then Return strValue.Substring(0, strValue.Length - 1)
        Return strValue
    End Function

    ''' <summary>
    ''' Scans the account's splits for the enterprise; if several match, the last one's percent is
    ''' used, and with none the ByRef value is unchanged. Returns False after showing a message on
    ''' an exception; DoCOA ignores the result.
    ''' </summary>
    Public Function GetEnterpriseSplit(ByVal strAccountID As String, ByVal strEnterpriseID As String, ByRef dcSplitValue As Decimal) As Boolean

        Try
            Dim objSplit As clsGXEnterpriseSplits
            Dim lstSplits As List(Of clsGXEnterpriseSplits)
            lstSplits = mgrGXEnterprises.GetSplitsListForAccountID(strAccountID)

            For Each objSplit In lstSplits
                If objSplit.EnterpriseID = strEnterpriseID Then
                    dcSplitValue = objSplit.Percent
                End If
            Next

            Return True

        Catch excError As Exception
            Call utlMsg.ShowMessage(excError.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Loads every caption from the message string table.
    ''' </summary>
    Private Sub SetGUIStrings()

        Me.Text = utlMsg.GetString(473707210, "", "", "")
        btnExport.Text = utlMsg.GetString(-1670270914, "", "", "")
        btnDone.Text = utlMsg.GetString(-499139984, "", "", "")
        grpEnterprise.Text = utlMsg.GetString(1160029016, "", "", "")
        grpAccountingMethod.Text = utlMsg.GetString(2042500909, "", "", "")
        optCash.Text = utlMsg.GetString(1899005854, "", "", "")
        optAccrual.Text = utlMsg.GetString(1489059186, "", "", "")
        grpExportType.Text = utlMsg.GetString(1036457803, "", "", "")
        optBalancesTransactions.Text = utlMsg.GetString(-1631796517, "", "", "")
        optBalancesOnly.Text = utlMsg.GetString(885585950, "", "", "")
        lblExportFileNameLabel.Text = utlMsg.GetString(-286738761, "", "", "")
        grpYear.Text = utlMsg.GetString(1996995240, "", "", "")

    End Sub

    Private Sub filExport_AEModified(sender As Object, e As EventArgs) Handles filExport.AEModified

        ' Any edited name is forced to the export extension, e.g. export.txt becomes export.cwe,
        ' and a name with no extension gets one added.
        msExportFilename = System.IO.Path.ChangeExtension(filExport.Text, mcstrCWOutfileExtension)
        filExport.Text = msExportFilename
    End Sub
End Class
