Imports System.Net
Imports System.Net.Sockets

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The start path and the licence through the program's own classes: the file open at
''' exit reopens at the next start, a protected file asks its password, the trial stops at its
''' transaction limit, and the activation is refused by the licence service.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Answers the dialogs OpenDatabase shows while it waits in them: each message box is closed,
    ''' and the password form is given strAnswer and OK. Returns how many times it answered.
    ''' </summary>
    Private Shared Function OpenAnswering(ByVal strFileName As String, ByVal strAnswer As String, ByRef intAnswers As Integer) As Boolean
        ' The count lives in a local because a lambda cannot capture a ByRef parameter; intAnswers
        ' is set only after OpenDatabase returns.
        Dim intCount As Integer = 0
        ' A WinForms timer ticks through the UI message loop, which keeps running inside the modal
        ' dialogs OpenDatabase shows, so the handler can answer them.
        Using tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick,
                Sub()
                    Dim lstForms As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
                    ' Any form other than the password form is closed and that tick ends, so a
                    ' message shown between password prompts does not block the next answer.
                    Dim frmOther As Form = lstForms.LastOrDefault(Function(f) TypeOf f IsNot frmPassword)
                    If frmOther IsNot Nothing Then frmOther.Close() : Return
                    Dim frmAsk As frmPassword = lstForms.OfType(Of frmPassword)().FirstOrDefault()
                    ' The password form is answered only once it is visible; until then the tick
                    ' does nothing.
                    If frmAsk Is Nothing OrElse Not frmAsk.Visible Then Return
                    ' The timer stops while an answer is pending so one prompt is not counted
                    ' twice; BeginInvoke defers the OK click past this tick, and the timer
                    ' restarts before the click because the click can lead to the next modal
                    ' prompt.
                    tmr.Stop()
                    frmAsk.ctxtPassword.Value = strAnswer
                    intCount += 1
                    frmAsk.BeginInvoke(Sub()
                                           tmr.Start()
                                           frmAsk.btnOk.PerformClick()
                                       End Sub)
                End Sub
            tmr.Start()
            ' The open runs while the timer is live; the timer is disposed when the Using block
            ' ends after the open returns.
            OpenAnswering = utlGXDatabase.OpenDatabase(strFileName, True, False)
        End Using
        intAnswers = intCount
    End Function

    <Fact>
    Public Sub FileOpenAtExit_IsTheOneTheNextStartOpens()
        Using objFile As New NewDataFile
            ' Setting the last-open flag before the close records this file, so
            ' GetLastOpenedDatabase returns its name afterwards.
            utlGXDatabase.SetLastOpen(True)
            Assert.True(utlGXDatabase.CloseDatabase())

            Assert.Equal(objFile.FileName, utlGXDatabase.GetLastOpenedDatabase())
            ' Reopening by that recorded name must reconnect and read back the file's own business
            ' settings.
            Assert.True(utlGXDatabase.OpenDatabase(utlGXDatabase.GetLastOpenedDatabase(), True, True), glbError.ErrorMessage)
            Assert.True(utlGXDatabase.IsConnected())
            Assert.Equal("Test Farm", mgrGXBusinessInformation.Settings.CompanyName)
        End Using
    End Sub

    <Fact>
    Public Sub ProtectedFile_RefusesAWrongPasswordThreeTimes_OpensWithTheRightOne()
        Using objFile As New NewDataFile
            Dim objPreferences As clsGXPreferences = mgrGXPreferences.Settings
            ' A password in the preferences makes the next open of the closed file ask for it.
            objPreferences.Password = "secret"
            Assert.True(mgrGXPreferences.UpdatePreferences(objPreferences), glbError.ErrorMessage)
            Assert.True(utlGXDatabase.CloseDatabase())

            Dim intAnswers As Integer
            ' Answering wrong every time, the open gives up after three prompts with the cancelled
            ' code and leaves nothing connected.
            Assert.False(OpenAnswering(objFile.FileName, "wrong", intAnswers))
            Assert.Equal(3, intAnswers)
            Assert.Equal(CInt(glbError.enmErrorCode.DataAccessOperationCancelled), glbError.ErrorCode)
            Assert.False(utlGXDatabase.IsConnected())

            ' The right password is accepted at the first prompt.
            Assert.True(OpenAnswering(objFile.FileName, "secret", intAnswers), glbError.ErrorMessage)
            Assert.Equal(1, intAnswers)
            Assert.True(utlGXDatabase.IsConnected())
        End Using
    End Sub

    ''' <summary>A deposit of the owner's money into the bank, as the transaction screen enters it.</summary>
    Private Shared Function InsertDeposit() As Boolean
        ' ProcessTransaction builds the header and detail rows from the memorized entry;
        ' InsertTransaction then writes what GetHeader and GetDetails return, so processing must
        ' succeed first.
        Dim objProcess As New mgrGXTransactionsProcess
        Dim objHeader As New clsGXMemorizedTransactions With {.BankAccountID = mgrGXAccounts.GetAccountByAccountNumber(101000).AccountID,
            .TransactionDate = New Date(2025, 3, 1), .Description = "Owner's money", .ScreenEnteredWith = "EN", .TransactionType = "D"}
        Dim objLine As New clsGXMemorizedTransactionDetails With {.AccountID = mgrGXAccounts.GetAccountByAccountNumber(301000).AccountID,
            .Description = "Owner's money", .TransactionDetailType = "Q", .Amount = 10D, .Total = 10D}
        Assert.True(objProcess.ProcessTransaction(objHeader, New List(Of clsGXMemorizedTransactionDetails) From {objLine}, ""), glbError.ErrorMessage)
        Return mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails)
    End Function

    <Fact>
    Public Sub Trial_RefusesTheInsertPastItsTransactionLimit()
        Using objFile As New NewDataFile
            ' The file starts not activated, so the trial's transaction limit applies.
            Assert.Equal(mgrGXStatic.genmActivationMode.NotActivated, mgrGXActivation.ActivationMode)

            ' Deposits go in until TransactionsRemaining reaches zero, so the count entered then
            ' equals mcintTransactionLimit.
            Do While mgrGXActivation.TransactionsRemaining() > 0
                Assert.True(InsertDeposit(), glbError.ErrorMessage)
            Loop
            Assert.Equal(mgrGXActivation.mcintTransactionLimit, prvGXTransactions.CountEnteredThisVersion())

            ' The next insert is refused with the over-limit code, and the unchanged count shows
            ' the refused entry wrote nothing.
            Assert.False(InsertDeposit())
            Assert.Equal(CInt(utlMsgBase.Application.ErDBOver50Transactions), glbError.ErrorCode)
            Assert.Equal(mgrGXActivation.mcintTransactionLimit, prvGXTransactions.CountEnteredThisVersion())
        End Using
    End Sub

    <Fact>
    Public Sub Activation_TheLicenceServiceRefusesASerialNumber()
        ' Port 0 lets the system choose a free loopback port; the listener is stopped at once so
        ' the local service can take that port.
        Dim lsn As New TcpListener(IPAddress.Loopback, 0)
        lsn.Start()
        Dim strUrl As String = "http://127.0.0.1:" & CType(lsn.LocalEndpoint, IPEndPoint).Port & "/service/api/activation/activate"
        lsn.Stop()
        Using objService As New HelpService.HelpServer(strUrl)
            objService.Start()
            ' The variable is set to the local service's URL before Activate runs, and the refusal
            ' asserted below comes back from that service.
            Environment.SetEnvironmentVariable("MIVADEX_WEBSERVICE_ENDPOINT", strUrl)

            ' A refused activation sets the online-activation-failed code and leaves both the main
            ' and payroll modes NotActivated.
            Assert.False(mgrGXActivation.Activate("1234-56-7890", "farmer@farm.test", mgrGXStatic.genmActivationMode.ActivatedClientMode, True))
            Assert.Equal(CInt(utlMsgBase.Application.OnlineActivationFailed), glbError.ErrorCode)
            Assert.Equal(mgrGXStatic.genmActivationMode.NotActivated, mgrGXActivation.ActivationMode)
            Assert.Equal(mgrGXStatic.genmPayrollActivationMode.NotActivated, mgrGXActivation.PayrollActivationMode)
        End Using
    End Sub

    ''' <summary>Ctrl+Shift+Alt+S on the main menu asks the support password (closed unanswered).</summary>
    <Fact>
    Public Sub CtrlShiftAltS_AsksTheSupportPassword()
        Dim intAsked As Integer = 0
        Using frmMain As New frmMainMenu, tmr As New Timer With {.Interval = 50}
            ' Each tick counts and closes every visible frmGetText, so the count shows how many
            ' prompts appeared.
            AddHandler tmr.Tick, Sub()
                                     For Each frmAsk As frmGetText In Application.OpenForms.OfType(Of frmGetText)().Where(Function(f) f.Visible).ToList()
                                         intAsked += 1
                                         frmAsk.Close()
                                     Next
                                 End Sub
            tmr.Start()
            ' OnKeyDown is protected, so it is invoked through reflection on Control to deliver
            ' the key combination to the form without a real keystroke.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmMain, {New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.Alt Or Keys.S)})
        End Using
        ' The one key press must have raised exactly one prompt.
        Assert.Equal(1, intAsked)
    End Sub

End Class
