Imports System.Reflection

''' <summary>
''' The transaction entry screen's save: its screen-shaped header and lines
''' through mgrGXTransactionsProcess, then mgrGXTransactions.InsertTransaction, as
''' frmTransactionEdit.SaveData joins them; the history screen's reversal and order; the entry
''' screen's bank account picker and the journal screen's account cell.
''' </summary>
Public Class EntryTests

    Friend Shared Function Account(ByVal intNumber As Integer) As clsGXAccounts
        Return mgrGXAccounts.GetAccountByAccountNumber(intNumber)
    End Function

    ''' <summary>The entry screen's save of one header and its lines; the new transaction's ID.</summary>
    Friend Shared Function Enter(ByVal objHeader As clsGXMemorizedTransactions, ByVal ParamArray arrLines As clsGXMemorizedTransactionDetails()) As String
        objHeader.ScreenEnteredWith = "EN"
        objHeader.Description = "Entry"
        For i As Integer = 0 To arrLines.Length - 1
            arrLines(i).SortOrder = i + 1
            arrLines(i).Description = "Entry"
        Next
        Dim objProcess As New mgrGXTransactionsProcess
        Assert.True(objProcess.ProcessTransaction(objHeader, arrLines.ToList(), ""), glbError.ErrorMessage)
        Assert.True(mgrGXTransactions.TransactionWarnings(objProcess.GetHeader, objProcess.GetDetails, String.Empty, False), glbError.ErrorCode & " " & glbError.ErrorMessage)
        Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorCode & " " & glbError.ErrorField & " " & glbError.ErrorMessage)
        Return objProcess.GetHeader.TransactionID
    End Function

    Friend Shared Function Balance(ByVal intNumber As Integer) As Decimal
        Return mgrGXBalances.GetAccountBalances()(Account(intNumber).AccountID).Balance
    End Function

    ''' <summary>
    ''' A 200.00 feed bill from a supplier, part paid by a 120.00 cheque applied to it: 80.00 stays
    ''' open; reversing the cheque reopens the whole bill and puts the bank back.
    ''' </summary>
    <Fact>
    Public Sub SupplierBill_PartPaid_ThenPaymentReversed()
        Using objFile As New NewDataFile
            Dim objSupplier As New clsGXContacts With {.CompanyName = "Feed Co", .ChequeDisplayName = "Feed Co", .IsActiveSupplier = True, .Language = "E"}
            Assert.True(mgrGXContacts.InsertContact(objSupplier), glbError.ErrorCode & " " & glbError.ErrorField)
            Dim dtm As New Date(2025, 5, 1)

            Dim strBill As String = Enter(New clsGXMemorizedTransactions With {.TransactionType = "P", .ContactID = objSupplier.ContactID, .TransactionDate = dtm, .Amount = 200D},
                                          New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "E", .AccountID = Account(506000).AccountID, .Amount = 200D, .Total = 200D})
            Dim lstOpen As List(Of clsGXChargesAndPayments) = mgrGXChargesAndPayments.GetOpenPayablesForContactIDAsAtDate(objSupplier.ContactID, dtm.AddDays(1))
            Assert.Equal((strBill, 200D), (lstOpen.Single().TransactionID, lstOpen.Single().Balance))

            lstOpen.Single().NewPaymentAmount = 120D
            Dim strCheque As String = Enter(New clsGXMemorizedTransactions With {.TransactionType = "W", .BankAccountID = Account(101000).AccountID, .ContactID = objSupplier.ContactID, .TransactionDate = dtm.AddDays(1), .Amount = 120D},
                                            New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "Y", .AccountID = Account(201000).AccountID, .ContactID = objSupplier.ContactID, .Payments = lstOpen})
            Assert.Equal(80D, mgrGXChargesAndPayments.GetOpenPayablesForContactID(objSupplier.ContactID).Single().Balance)
            Assert.Equal((-120D, 80D), (Balance(101000), Balance(201000)))
            ' Entered on the screen, the cheque reopens there from the history screen's full edit.
            Assert.True(mgrGXTransactions.GetByKey(strCheque).IsFullyEditable)

            Assert.True(mgrGXTransactions.ReverseTansaction(strCheque), glbError.ErrorMessage)
            Assert.Equal(200D, mgrGXChargesAndPayments.GetOpenPayablesForContactID(objSupplier.ContactID).Single().Balance)
            Assert.Equal((0D, 200D), (Balance(101000), Balance(201000)))

            ' The history screen lists the newest first.
            Dim frmHistory As New frmGXTransactionHistory
            Assert.True(frmHistory.InitializeForm(), glbError.ErrorMessage)
            frmHistory.Show()
            Assert.Equal({3, 2, 1}, Enumerable.Range(1, frmHistory.cflxMain.Rows.Count - 1).Select(Function(i) CInt(frmHistory.cflxMain(i, frmGXTransactionHistory.menmCols.AuditNumber))))
            frmHistory.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The entry screen's bank account picker, set up as LoadBankAccountsCombo sets it: it shows the
    ''' chosen account and lists it in its drop-down.
    ''' </summary>
    <Fact>
    Public Sub BankAccountPicker_ShowsTheChosenAccount_AndListsIt()
        Using objFile As New NewDataFile, frm As New Form
            Dim objPicker As New AEPickerLookupAccount With {.Width = 337}
            frm.Controls.Add(objPicker)
            frm.Show()
            objPicker.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)
            objPicker.AESelectFirst()
            Assert.True(objPicker.Controls.OfType(Of TextBox).Single().Visible)
            objPicker.ShowPopup()
            Dim lvwList As ListView = CType(objPicker.PopupForm.Content, ListView)
            Assert.Equal(("1010 Bank", 0), (lvwList.Items.Cast(Of ListViewItem).Single().Text, lvwList.Top))
            objPicker.ClosePopup()
        End Using
    End Sub

    ''' <summary>The general journal screen shown and activated, its grid focused, as the program opens it.</summary>
    Private Shared Function ShowGeneralJournal() As frmGXGeneralJournal
        Dim frm As New frmGXGeneralJournal
        Assert.True(frm.InitializeForm())
        frm.Show()
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {EventArgs.Empty})
        frm.cflxGrid.Focus()
        For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
        Return frm
    End Function

    ''' <summary>
    ''' The general journal screen, active: an account number typed in the account cell (a
    ''' text cell, its button or Space opening the account list, as its "|..." combo list asks) is
    ''' completed by Tab, which moves on to the description.
    ''' </summary>
    <Fact>
    Public Sub GeneralJournal_AccountIsTyped_AndTabMovesOn()
        Using objFile As New NewDataFile
            Dim frm As frmGXGeneralJournal = ShowGeneralJournal()
            frm.cflxGrid.Select(1, frmGXGeneralJournal.menmCols.Account)
            frm.cflxGrid.StartEditing()
            Assert.IsType(Of TextBox)(frm.cflxGrid.Editor)
            frm.cflxGrid.Editor.Text = "5060"
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.cflxGrid.Editor, {New KeyEventArgs(Keys.Tab)})
            Assert.Equal(("5060 Fuel", frmGXGeneralJournal.menmCols.Description), (CStr(frm.cflxGrid(1, frmGXGeneralJournal.menmCols.Account)), CType(frm.cflxGrid.Col, frmGXGeneralJournal.menmCols)))
            frm.cflxGrid.FinishEditing()
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The general journal screen in the MDI parent, its account cell editing: the account list opened
    ''' by Space and cancelled, then the main window activated again as the window manager activates it
    ''' when the list closes, the grid keeps the account cell editing, so Space opens the list again.
    ''' </summary>
    <Fact>
    Public Sub GeneralJournal_AccountListCancelled_KeepsTheAccountCellEditing()
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}, objCancel As New FormAnswer(Of frmGXAccountSelect)(Sub(frmList) frmList.DialogResult = DialogResult.Cancel)
            Dim frm As New frmGXGeneralJournal With {.MdiParent = frmMain}
            Assert.True(frm.InitializeForm())
            Dim objAfter As Object = Nothing
            AddHandler frmMain.Shown, Sub()
                                          frm.Show()
                                          frm.cflxGrid.Focus()
                                          GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.cflxGrid.Editor, {New KeyEventArgs(Keys.Space)})
                                          PostMessage(frmMain.Handle, &H6, New IntPtr(1))     ' WM_ACTIVATE, active
                                          frmMain.BeginInvoke(Sub()
                                                                  objAfter = (objCancel.Count, CType(frm.cflxGrid.Col, frmGXGeneralJournal.menmCols), frm.cflxGrid.Editor IsNot Nothing)
                                                                  frmMain.Close()
                                                              End Sub)
                                      End Sub
            frmMain.ShowDialog()
            Assert.Equal((1, frmGXGeneralJournal.menmCols.Account, True), objAfter)
            frm.Dispose()
        End Using
    End Sub

    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XOpenDisplay(ByVal strName As IntPtr) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XInternAtom(ByVal hDisplay As IntPtr, ByVal strName As String, ByVal blnOnlyIfExists As Boolean) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XDefaultRootWindow(ByVal hDisplay As IntPtr) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XChangeProperty(ByVal hDisplay As IntPtr, ByVal hWindow As IntPtr, ByVal atmProperty As IntPtr, ByVal atmType As IntPtr, ByVal intFormat As Integer, ByVal intMode As Integer, ByRef hData As IntPtr, ByVal intCount As Integer) As Integer
    End Function
    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XCloseDisplay(ByVal hDisplay As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Names the display's active window (the root window's _NET_ACTIVE_WINDOW, of type WINDOW) as a
    ''' window manager does; Mono's SendKeys types into that window, and with none it drops the keys.
    ''' </summary>
    Private Shared Sub SetActiveWindow(ByVal hWnd As IntPtr)
        Dim hDisplay As IntPtr = XOpenDisplay(IntPtr.Zero)
        XChangeProperty(hDisplay, XDefaultRootWindow(hDisplay), XInternAtom(hDisplay, "_NET_ACTIVE_WINDOW", False), New IntPtr(33), 32, 0, hWnd, 1)
        XCloseDisplay(hDisplay)
    End Sub

    ''' <summary>
    ''' The general journal's account list (frmGXAccountSelect, as its account cell opens it), the active
    ''' window: 50 typed in its filter box, then Return typed there as the display queues keys, goes
    ''' through the box's KeyDown to the list, which picks the first account shown (1580) and closes.
    ''' </summary>
    <Fact>
    Public Sub AccountListReturnTypedInTheFilterBoxPicks()
        Using objFile As New NewDataFile, frm As New frmGXAccountSelect
            AddHandler frm.Shown, Sub()
                                      SetActiveWindow(frm.Handle)
                                      frm.txtFilter.Text = "50"
                                      PostMessage(frm.txtFilter.Controls.OfType(Of TextBox)().Single().Handle, &H100, New IntPtr(Keys.Return))
                                      frm.BeginInvoke(Sub() If frm.DialogResult = DialogResult.None Then frm.Close())
                                  End Sub
            Try
                Assert.Equal(DialogResult.OK, frm.ShowDialog(mgrGXStatic.genmPostable.PostableNotCurrent))
            Finally
                SetActiveWindow(IntPtr.Zero)
            End Try
            Assert.Equal(158000, frm.Account.AccountNumber)
        End Using
    End Sub

    ''' <summary>
    ''' A deposit memorized from the entry screen (frmGXMemorizedAdd's save) under a name: saved
    ''' again under that name it replaces the first; recalled, it posts as entered.
    ''' </summary>
    <Fact>
    Public Sub MemorizedDeposit_ReplacedByName_AndRecalled()
        Using objFile As New NewDataFile
            For Each decAmount As Decimal In {90D, 100D}
                Dim objHeader As New clsGXMemorizedTransactions With {.TransactionName = "Custom work", .ScreenEnteredWith = "EN", .TransactionType = "D",
                    .BankAccountID = Account(101000).AccountID, .Description = "Custom", .Amount = decAmount}
                Assert.Equal(decAmount = 100D, mgrGXMemorizedTransactions.DuplicateExists(objHeader))
                Assert.True(mgrGXMemorizedTransactions.InsertMemorizedTransaction(objHeader, New List(Of clsGXMemorizedTransactionDetails) From {
                    New clsGXMemorizedTransactionDetails With {.SortOrder = 1, .TransactionDetailType = "I", .AccountID = Account(441000).AccountID,
                                                               .Description = "Custom", .Amount = decAmount, .Total = decAmount}}), glbError.ErrorMessage)
            Next
            Dim objMemorized As clsGXMemorizedTransactions = mgrGXMemorizedTransactions.GetListByScreenEnteredWith("EN").Single()

            Dim objRecalled As clsGXMemorizedTransactions = mgrGXMemorizedTransactions.GetByKey(objMemorized.MemorizedTransactionID)
            objRecalled.TransactionDate = New Date(2025, 7, 1)
            ' The template keeps each line's amount; the screen works its line total out again as it loads it.
            Dim lstLines As List(Of clsGXMemorizedTransactionDetails) = mgrGXMemorizedTransactions.GetDetailsByKey(objMemorized.MemorizedTransactionID)
            lstLines.ForEach(Sub(x) x.Total = x.Amount)
            Dim strID As String = Enter(objRecalled, lstLines.ToArray())
            Assert.Equal(("D", 100D), (mgrGXTransactions.GetByKey(strID).TransactionType, mgrGXTransactions.GetByKey(strID).Amount))
            Assert.Equal((100D, 100D), (Balance(101000), Balance(441000)))
        End Using
    End Sub

    ''' <summary>
    ''' A 100.00 deposit edited on the entry screen to 150.00 (SaveData in edit mode): the old one
    ''' is reversed and the new one posted, so the bank holds 150.00.
    ''' </summary>
    <Fact>
    Public Sub EditedDeposit_ReplacesTheOriginal()
        Using objFile As New NewDataFile
            Dim Deposit = Function(decAmount As Decimal) New clsGXMemorizedTransactions With {.TransactionType = "D", .ScreenEnteredWith = "EN", .Description = "Custom",
                              .BankAccountID = Account(101000).AccountID, .TransactionDate = New Date(2025, 5, 1), .Amount = decAmount}
            Dim Line = Function(decAmount As Decimal) New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1,
                           .TransactionDetailType = "I", .AccountID = Account(441000).AccountID, .Description = "Custom", .Amount = decAmount, .Total = decAmount}}
            Dim strOriginal As String = Enter(Deposit(100D), Line(100D).ToArray())

            Dim objProcess As New mgrGXTransactionsProcess
            Assert.True(objProcess.ProcessTransaction(Deposit(150D), Line(150D), strOriginal), glbError.ErrorMessage)
            Assert.True(mgrGXTransactions.TransactionWarnings(objProcess.GetHeader, objProcess.GetDetails, strOriginal, False), glbError.ErrorMessage)
            Assert.True(mgrGXTransactions.ReverseInsertTransaction(strOriginal, objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorCode & " " & glbError.ErrorMessage)
            Assert.Equal((150D, 150D), (Balance(101000), Balance(441000)))
            Assert.Equal(150D, mgrGXTransactions.GetLastTransaction().Amount)
        End Using
    End Sub

    ''' <summary>
    ''' A second save of an edit of that deposit, once the first has replaced it, is refused: its
    ''' reversal fails, so nothing is posted and the bank still holds 150.00.
    ''' </summary>
    <Fact>
    Public Sub EditedDeposit_SavedAgain_IsNotPostedTwice()
        Using objFile As New NewDataFile
            Dim Deposit = Function(decAmount As Decimal) New clsGXMemorizedTransactions With {.TransactionType = "D", .ScreenEnteredWith = "EN", .Description = "Custom",
                              .BankAccountID = Account(101000).AccountID, .TransactionDate = New Date(2025, 5, 1), .Amount = decAmount}
            Dim Line = Function(decAmount As Decimal) New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1,
                           .TransactionDetailType = "I", .AccountID = Account(441000).AccountID, .Description = "Custom", .Amount = decAmount, .Total = decAmount}}
            Dim strOriginal As String = Enter(Deposit(100D), Line(100D).ToArray())
            For Each blnFirst As Boolean In {True, False}
                Dim objProcess As New mgrGXTransactionsProcess
                Assert.True(objProcess.ProcessTransaction(Deposit(150D), Line(150D), strOriginal), glbError.ErrorMessage)
                Assert.Equal(blnFirst, mgrGXTransactions.ReverseInsertTransaction(strOriginal, objProcess.GetHeader, objProcess.GetDetails))
            Next
            Assert.Equal((150D, 150D), (Balance(101000), Balance(441000)))
        End Using
    End Sub

    ''' <summary>
    ''' Reversing a deposit pairs each of its lines with the reversing line, both ways.
    ''' </summary>
    <Fact>
    Public Sub ReversedDeposit_LinesArePairedWithTheirReversingLines()
        Using objFile As New NewDataFile
            Dim strDeposit As String = Enter(New clsGXMemorizedTransactions With {.TransactionType = "D", .BankAccountID = Account(101000).AccountID, .TransactionDate = New Date(2025, 5, 1), .Amount = 100D},
                                             New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "I", .AccountID = Account(441000).AccountID, .Amount = 100D, .Total = 100D})
            Assert.True(mgrGXTransactions.ReverseTansaction(strDeposit), glbError.ErrorMessage)
            For Each objReversing As clsGXTransactionDetails In mgrGXTransactions.GetDetailsListForTransactionID(mgrGXTransactions.GetByKey(strDeposit).TransactionIDBeingReversed)
                Assert.Equal(objReversing.TransactionDetailID, prvGXTransactionDetails.GetByKey(objReversing.TransactionDetailIDBeingReversed).TransactionDetailIDBeingReversed)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Refused, nothing stored: a cheque to print with no payee, and a transaction memorized
    ''' without a name.
    ''' </summary>
    <Fact>
    Public Sub ErrorPaths_ChequeWithoutPayee_MemorizedWithoutName()
        Using objFile As New NewDataFile
            Dim intAudit As Integer = mgrGXTransactions.GetMaxAuditNumber()
            Dim objProcess As New mgrGXTransactionsProcess
            Assert.True(objProcess.ProcessTransaction(New clsGXMemorizedTransactions With {.TransactionType = "W", .ScreenEnteredWith = "EN", .BankAccountID = Account(101000).AccountID,
                .TransactionDate = New Date(2025, 4, 1), .Description = "Fuel", .Amount = 50D, .PrintChecked = True},
                New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1, .TransactionDetailType = "E",
                    .AccountID = Account(506000).AccountID, .Description = "Fuel", .Amount = 50D, .Total = 50D}}, ""), glbError.ErrorMessage)
            Assert.False(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails))
            Assert.Equal(utlMsgBase.Transactions.ErNameAddBad, glbError.ErrorCode)
            Assert.Equal(intAudit, mgrGXTransactions.GetMaxAuditNumber())

            Assert.False(mgrGXMemorizedTransactions.InsertMemorizedTransaction(New clsGXMemorizedTransactions With {.TransactionName = "", .ScreenEnteredWith = "EN", .TransactionType = "W"},
                                                                               New List(Of clsGXMemorizedTransactionDetails)))
            Assert.Equal(utlMsgBase.Transactions.ErDcMemNameRequired, glbError.ErrorCode)
            Assert.Empty(mgrGXMemorizedTransactions.GetListByScreenEnteredWith("EN"))
        End Using
    End Sub

    ''' <summary>
    ''' The entry screen, in the MDI parent, editing a new 100.00 fuel cheque taxed by code N (GST 5.00
    ''' added); its first line's row.
    ''' </summary>
    Private Shared Function FuelLineOnScreen(frmMain As Form, ByRef frm As frmTransactionEdit) As Object
        Dim strID As String = Enter(New clsGXMemorizedTransactions With {.TransactionType = "W", .BankAccountID = Account(101000).AccountID, .TransactionDate = New Date(2025, 5, 1), .Amount = 105D},
                                    New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "E", .AccountID = Account(506000).AccountID, .Amount = 100D, .Total = 100D,
                                                                               .TaxCode = "N", .GSTUsed = "Y", .GSTAmount = 5D, .GSTPrecise = 5D})
        mgrGXTip.SetTipShow(False, utlMsgBase.Tips.TipEditTransaction)   ' the edit tip's own "don't show again"
        frm = New frmTransactionEdit With {.MdiParent = frmMain}
        Assert.True(frm.InitializeForm(strID), glbError.ErrorMessage)
        Return FirstRow(frm)
    End Function

    ''' <summary>The entry screen's first line's row (its usrLine the line's boxes).</summary>
    Private Shared Function FirstRow(frm As frmTransactionEdit) As Object
        Return CType(GetType(frmTransactionEdit).GetField("mlstRows", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), IList)(0)
    End Function

    ''' <summary>
    ''' The entry screen, active, editing a fuel line taxed by code N (GST added): the GST box entered and
    ''' left without typing keeps the line's code N; a GST of 0 then typed over the line's 5.00 stays, as
    ''' the GST box's check makes the line's code "U" before its change is worked.
    ''' </summary>
    <Fact>
    Public Sub GSTBoxLeftAsItWasKeepsTheCode_TypedGSTOfZeroStays()
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}
            Dim frm As frmTransactionEdit = Nothing
            Dim objRow = FuelLineOnScreen(frmMain, frm)
            frmMain.Show()
            frm.Show()
            Dim usrLine As usrTransactionEditLine = objRow.usrLine
            Dim PassThroughGST = Sub(strTyped As String)
                                     usrLine.ctxtTdGST.Focus()
                                     For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
                                     If strTyped IsNot Nothing Then usrLine.ctxtTdGST.Text = strTyped
                                     usrLine.txtTdDescription.Focus()
                                     For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
                                 End Sub
            PassThroughGST(Nothing)
            Assert.Equal((5D, "N"), (CDec(usrLine.ctxtTdGST.Value), CStr(objRow.TaxCode)))
            PassThroughGST("0")
            Assert.Equal((0D, "U"), (CDec(usrLine.ctxtTdGST.Value), CStr(objRow.TaxCode)))
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The entry screen's first line: the tax code list, opened by the tax box's own Enter handler as
    ''' the box is entered, then as Alt+Down opens it, and each time closed by an Escape queued as the
    ''' display queues keys, stays closed: its closing does not enter the box again.
    ''' </summary>
    <Fact>
    Public Sub TaxCodeListClosedByEscapeStaysClosed()
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}
            Dim frm As frmTransactionEdit = Nothing
            Dim usrLine As usrTransactionEditLine = FuelLineOnScreen(frmMain, frm).usrLine
            Dim lstOpen As New List(Of Boolean)
            Dim Escape = Sub(objThen As Action)
                             lstOpen.Add(usrLine.cboTdTax.PopupForm.Visible)
                             PostMessage(usrLine.cboTdTax.Handle, &H100, New IntPtr(Keys.Escape))
                             frmMain.BeginInvoke(Sub()
                                                     lstOpen.Add(usrLine.cboTdTax.PopupForm.Visible)
                                                     objThen()
                                                 End Sub)
                         End Sub
            AddHandler frmMain.Shown, Sub()
                                          frm.Show()
                                          usrLine.cboTdTax.Focus()                  ' opens the list, as Tab into the box does
                                          Escape(Sub()
                                                     usrLine.cboTdTax.ShowPopup()   ' as Alt+Down opens it
                                                     Escape(AddressOf frmMain.Close)
                                                 End Sub)
                                      End Sub
            frmMain.ShowDialog()
            Assert.Equal({True, False, True, False}, lstOpen)
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The entry screen's first line: the tax code list, opened by entering the tax box and then three
    ''' times as Alt+Down opens it, widened by the program as it opens, lies at its frame's left each time
    ''' and shows each code's description whole.
    ''' </summary>
    <Fact>
    Public Sub TaxCodeListOpensAtItsFramesLeftEachTimeWithEachDescriptionWhole()
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}
            Dim frm As frmTransactionEdit = Nothing
            Dim usrLine As usrTransactionEditLine = FuelLineOnScreen(frmMain, frm).usrLine
            frmMain.Show()
            frm.Show()
            Dim lstLeft As New List(Of Integer)
            For intOpening As Integer = 1 To 4
                If intOpening = 1 Then usrLine.cboTdTax.Focus() Else usrLine.cboTdTax.ShowPopup()
                For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
                Dim lv As ListView = usrLine.cboTdTax.PopupForm.Content
                lstLeft.Add(lv.Left)
                For Each objItem As ListViewItem In lv.Items
                    Assert.InRange(TextRenderer.MeasureText(objItem.SubItems(1).Text, lv.Font).Width, 1, lv.Columns(1).Width)
                Next
                usrLine.cboTdTax.ClosePopup()
            Next
            Assert.Equal({0, 0, 0, 0}, lstLeft)
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The entry screen's first line with no tax code (as the program leaves a new line): entering the
    ''' tax box opens the list, and a Down then a Return queued as the display queues keys pick the first
    ''' code, N (the first Down went to the second row, G).
    ''' </summary>
    <Fact>
    Public Sub TaxCodeListWithNoCodeTakesTheFirstRowOnDown()
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}
            Dim frm As frmTransactionEdit = Nothing
            Dim usrLine As usrTransactionEditLine = FuelLineOnScreen(frmMain, frm).usrLine
            Dim tplPicked = (strCode:="", blnOpen:=True)
            AddHandler frmMain.Shown, Sub()
                                          frm.Show()
                                          usrLine.cboTdTax.AESelectNothing()
                                          usrLine.cboTdTax.Focus()          ' opens the list, as Tab into the box does
                                          PostMessage(usrLine.cboTdTax.Handle, &H100, New IntPtr(Keys.Down))
                                          PostMessage(usrLine.cboTdTax.Handle, &H100, New IntPtr(Keys.Enter))
                                          frmMain.BeginInvoke(Sub()
                                                                  tplPicked = (CStr(usrLine.cboTdTax.EditValue), usrLine.cboTdTax.PopupForm.Visible)
                                                                  frmMain.Close()
                                                              End Sub)
                                      End Sub
            Using New MessageAnswer(DialogResult.No)    ' the screen's question whether to save the changed line
                frmMain.ShowDialog()
            End Using
            Assert.Equal(("N", False), tplPicked)
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The new entry screen in the MDI parent, its first line's account box: 4999 (no such account) left by
    ''' Tab (the box's dialog key) opens the account selector; cancelled, and the main window then activated
    ''' again as the window manager activates it once the selector has closed, the selector has opened once
    ''' and the focus is back in the account box, holding 4999.
    ''' </summary>
    <Fact>
    Public Sub UnknownAccountLeftByTab_SelectorCancelled_OpensOnceFocusBackInTheBox()
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}, objCancel As New FormAnswer(Of frmGXAccountSelect)(Sub(f) f.DialogResult = DialogResult.Cancel)
            Dim frm As New frmTransactionEdit With {.MdiParent = frmMain}
            Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
            Dim txtAccount As TextBox = CType(FirstRow(frm).usrLine, usrTransactionEditLine).txtTdAccount
            frmMain.Show()
            frm.Show()
            txtAccount.Focus()
            txtAccount.Text = "4999"
            GetType(Control).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(txtAccount, {Keys.Tab})
            For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
            PostMessage(frmMain.Handle, &H6, New IntPtr(1))     ' WM_ACTIVATE, active
            For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
            Assert.Equal((1, True, "4999"), (objCancel.Count, txtAccount.Focused, txtAccount.Text))
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The new entry screen in the MDI parent, its first line's account box holding 4999 (no such account): a left
    ''' press on the line's description box (a C1 text box), on Done, on the date box, on the fresh line's disabled
    ''' tax code box (which the display gives to the line) or on the screen's bare area, queued as the display queues
    ''' it, opens the account selector once, inside the press (its button comes up while the selector is up);
    ''' cancelled, a later press on the account box, given as the display gives a press to the window holding the
    ''' pointer grab (Mono's mouse capture) if any, opens no selector and leaves the focus in the account box.
    ''' </summary>
    <Theory>
    <InlineData("Description")>
    <InlineData("Done")>
    <InlineData("Date")>
    <InlineData("TaxCode")>
    <InlineData("BareArea")>
    Public Sub UnknownAccountLeftByAPress_SelectorCancelled_ALaterPressOpensNone(ByVal strPressed As String)
        Dim lstOpened As New HashSet(Of Form)
        ' The press's button comes up while the selector is up (on the main window, as the display gives it), then Cancel.
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}, objCancel As New FormAnswer(Of frmGXAccountSelect)(
                Sub(f) If lstOpened.Add(f) Then PostMessage(frmMain.Handle, &H202, IntPtr.Zero) Else f.DialogResult = DialogResult.Cancel)
            utlPressCapture.Start()     ' as the program's start does
            Dim frm As New frmTransactionEdit With {.MdiParent = frmMain}
            Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
            Dim usrLine As usrTransactionEditLine = FirstRow(frm).usrLine
            frmMain.Show()
            frm.Show()
            usrLine.txtTdAccount.Focus()
            usrLine.txtTdAccount.Text = "4999"
            Dim dicPressed As New Dictionary(Of String, Control) From {{"Description", usrLine.txtTdDescription}, {"Done", frm.btnDone},
                {"Date", frm.txtTransactionDate.Controls.OfType(Of TextBox)().Single()}, {"TaxCode", usrLine}, {"BareArea", frm}}
            Click(dicPressed(strPressed).Handle, False)
            Click(usrLine.txtTdAccount.Handle, True)
            Assert.Equal((1, True), (lstOpened.Count, usrLine.txtTdAccount.Focused))
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The new entry screen in the MDI parent, its first line on 5070 and the focus in its description box: a left
    ''' press on the line's amount box (showing .00) at its left, queued as the display queues it, gives the box the
    ''' focus with its text selected, as Tab does, so 17.50 then typed is the line's amount.
    ''' </summary>
    <Fact>
    Public Sub AmountBoxEnteredByAPress_TypedAmountReplacesItsText()
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}
            Dim frm As New frmTransactionEdit With {.MdiParent = frmMain}
            Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
            Dim usrLine As usrTransactionEditLine = FirstRow(frm).usrLine
            frmMain.Show()
            frm.Show()
            usrLine.txtTdAccount.Focus()
            usrLine.txtTdAccount.Text = "5070"
            usrLine.txtTdDescription.Focus()
            Threading.Thread.Sleep(SystemInformation.DoubleClickTime)     ' Mono takes a press at (0, 0) sooner after the box's making for a double click
            Click(usrLine.ctxtTdAmount.Handle, True)
            For Each ch As Char In "17.50"
                PostMessage(usrLine.ctxtTdAmount.Handle, &H102, New IntPtr(AscW(ch)))    ' WM_CHAR
            Next
            For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
            Assert.Equal("17.50", usrLine.ctxtTdAmount.Text)
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The general journal, active, its one row filled and the cursor in its debit: one click on the
    ''' row's Add cell adds a row, and the new row's account cell stays current; the mouse on that last
    ''' row's Delete cell, one click and Yes remove it, and the mouse moves on over the grid.
    ''' </summary>
    <Fact>
    Public Sub GeneralJournal_OneClickOnAddAddsARowWithItsAccountCurrent_AndOneOnItsDeleteRemovesIt()
        Using objFile As New NewDataFile, objYes As New MessageAnswer(DialogResult.Yes)
            Dim frm As frmGXGeneralJournal = ShowGeneralJournal()
            frm.cflxGrid.Editor.Text = "1010"
            frm.cflxGrid.Select(1, frmGXGeneralJournal.menmCols.Debit)
            frm.cflxGrid(1, frmGXGeneralJournal.menmCols.Description) = "Entry"
            Dim subMouse = Sub(strEvent As String, intX As Integer, intY As Integer) GetType(Control).GetMethod(strEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.cflxGrid, {New MouseEventArgs(MouseButtons.Left, 1, intX, intY, 0)})
            Dim x As Integer = Enumerable.Range(0, frmGXGeneralJournal.menmCols.Add).Sum(Function(c) frm.cflxGrid.Cols(c).WidthDisplay) + 4
            subMouse("OnMouseDown", x, frm.cflxGrid.Rows(0).HeightDisplay + 4)
            Assert.Equal((3, 2, frmGXGeneralJournal.menmCols.Account), (frm.cflxGrid.Rows.Count, frm.cflxGrid.Row, CType(frm.cflxGrid.Col, frmGXGeneralJournal.menmCols)))
            x -= frm.cflxGrid.Cols(frmGXGeneralJournal.menmCols.Delete).WidthDisplay
            Dim y As Integer = frm.cflxGrid.Rows(0).HeightDisplay + frm.cflxGrid.Rows(1).HeightDisplay + 4
            subMouse("OnMouseMove", x, y)
            subMouse("OnMouseDown", x, y)
            subMouse("OnMouseMove", x, 4)
            Assert.Equal((1, 2), (objYes.Count, frm.cflxGrid.Rows.Count))
            frm.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The entry screen (new, in the MDI parent) on a file with detailed inventory, 4010 linked to
    ''' 1200 set as crops: a deposit on 4010 for 200 units and 1,000.00 (given in the line's inventory
    ''' dialog) with none on hand, Done: the not-enough-inventory prompt's first button opens Inventory
    ''' Adjustment for 1200, and nothing is saved.
    ''' </summary>
    <Fact>
    Public Sub SaleBeyondTheGrainOnHand_PromptsFirstButtonOpensInventoryAdjustment()
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}
            Dim objPref As clsGXPreferences = mgrGXPreferences.Settings.Clone()
            objPref.ShowDetailedInventory = True
            Assert.True(mgrGXPreferences.UpdatePreferences(objPref), glbError.ErrorMessage)
            Dim objGrain As clsGXAccounts = Account(120000)
            objGrain.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Crops
            Assert.True(mgrGXAccounts.UpdateAccount(objGrain), glbError.ErrorMessage)
            Dim objSales As clsGXAccounts = Account(401000)
            objSales.InventoryAccountID = objGrain.AccountID
            Assert.True(mgrGXAccounts.UpdateAccount(objSales), glbError.ErrorMessage)
            Dim intAudit As Integer = mgrGXTransactions.GetMaxAuditNumber()
            glbSettings.GridPeek = New agxLabel     ' the main window's status label, which the inventory dialog writes to
            mgrGXTip.SetTipShow(False, utlMsgBase.Tips.TipInvQuantity)   ' Inventory Adjustment's tip's own "don't show again"

            Dim frm As New frmTransactionEdit With {.MdiParent = frmMain}
            Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
            frmMain.Show()
            frm.Show()
            frm.cboTransactionType.AEValue = "D"
            Application.DoEvents()      ' the type's set-up, which the screen queues
            frm.txtTransactionDate.AEValue = New Date(2025, 6, 1)
            frm.cboDescription.Text = "Grain"
            Dim intOpenedFor As Integer = 0
            Dim blnPageEnabled As Boolean = False
            ' The line's inventory dialog gets its quantity and amount (columns 3 and 4), its total and OK; the prompt its first button.
            Using objDetails As New FormAnswer(Of frmInventoryDetailTrans)(Sub(f)
                                                                                f.cflxMain(1, 3) = 200D
                                                                                f.cflxMain(1, 4) = 1000D
                                                                                f.ctxtAmount.Value = 1000D
                                                                                f.btnOk.PerformClick()
                                                                            End Sub),
                  objPrompt As New FormAnswer(Of frmMessageAutoSize)(Sub(f) f.AcceptButton.PerformClick()),
                  objAdjustment As New FormAnswer(Of frmInventoryAdj)(Sub(f)
                                                                          intOpenedFor = f.Account.AccountNumber
                                                                          blnPageEnabled = f.mfrmInventoryOpeningNew.ctxtInvQty.Enabled   ' the Adjust Balance page's quantity
                                                                          f.Close()
                                                                      End Sub)
                Dim usrLine As usrTransactionEditLine = FirstRow(frm).usrLine
                usrLine.txtTdAccount.Focus()
                usrLine.txtTdAccount.Text = "4010"
                usrLine.txtTdDescription.Focus()
                usrLine.txtTdDescription.Text = "Grain"
                frm.btnDone.PerformClick()
                Assert.Equal((1, 120000, True, intAudit), (objPrompt.Count, intOpenedFor, blnPageEnabled, mgrGXTransactions.GetMaxAuditNumber()))
            End Using
            frm.Dispose()
        End Using
    End Sub

End Class
