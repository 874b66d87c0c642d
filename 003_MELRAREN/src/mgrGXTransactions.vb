' Static manager for ledger transactions that sits between the entry screens and the prvGX data
' providers. It builds transaction headers and details, validates them, and writes, updates or
' reverses them. Public insert, update and reverse entry points open a database transaction on
' glbConnections.Connection, run the shared private steps such as InsertTransactionPrivate,
' ReversePrivate and InsertUpdateCapitalAsset, and commit only when every step returns True.
' Failures are reported by setting glbError and returning False. Observer messages are broadcast
' only after a commit. Receipt image names embed the audit number, so a reverse-and-reinsert also
' renames the image file.
Imports GARDENIA

Friend Class mgrGXTransactions

    ''' <summary>
    ''' Returns bare file names, without folder, for every file in the configured images folder.
    ''' When the folder setting is blank or the folder does not exist it returns an empty list
    ''' instead of throwing.
    ''' </summary>
    Public Shared Function GetReceiptImageFileList() As List(Of String)

        Dim lstImageFiles = New List(Of String)

        Dim strImageFolder = mgrGXPreferences.Settings.ImagesFolder

        If strImageFolder = String.Empty Then
            Return lstImageFiles
        End If

        Dim diFiles = New IO.DirectoryInfo(strImageFolder)

        If Not diFiles.Exists Then
            Return lstImageFiles
        End If

        ' The "*.*" pattern matches every file, not only the .jpeg names built below. Callers get
        ' names only and must combine them with ImagesFolder themselves.
        Return diFiles.EnumerateFiles("*.*").Select(Function(x) x.Name).ToList

    End Function

    ''' <summary>
    ''' Builds only the image file name: the connection file name without extension, then " #", the
    ''' audit number padded to seven digits, and ".jpeg". For example, a connection file
    ''' "Ledger.dat" with AuditNumber 42 gives "Ledger #0000042.jpeg".
    ''' </summary>
    Public Shared Function GetReceiptImageFileName(objT As clsGXTransactions) As String

        Dim strFileName As String = ""

        strFileName = System.IO.Path.GetFileNameWithoutExtension(glbConnections.Connection.FileName)

        ' The "0000000" format pads to at least seven digits but never truncates, so audit number
        ' 12345678 gives "#12345678".
        strFileName = strFileName & " #" & Format(objT.AuditNumber, "0000000") & ".jpeg"

        Return strFileName

    End Function

    ''' <summary>
    ''' Looks the header up by ID and delegates to the object overload, so the image path always
    ''' follows the stored audit number.
    ''' </summary>
    Public Shared Function GetReceiptImagePathAndFileName(strTransactionID As String) As String

        Return GetReceiptImagePathAndFileName(GetByKey(strTransactionID))

    End Function

    ''' <summary>
    ''' The ByRef argument gets the full path when the file exists and an empty string otherwise, so
    ''' callers can test either the return value or the path.
    ''' </summary>
    Public Shared Function HasReceiptImage(strTransactionID As String, ByRef strReceiptImagePath As String) As Boolean

        Dim strFullName As String = ""

        strFullName = GetReceiptImagePathAndFileName(GetByKey(strTransactionID))

        If System.IO.File.Exists(strFullName) Then
            strReceiptImagePath = strFullName
            Return True
        Else
            strReceiptImagePath = String.Empty
            Return False
        End If

    End Function

    ''' <summary>
    ''' Uses the same naming rule as GetReceiptImageFileName and then places the name in
    ''' ImagesFolder. When ImagesFolder is blank, Path.Combine returns the bare name, which then
    ''' resolves against the process's current directory.
    ''' </summary>
    Public Shared Function GetReceiptImagePathAndFileName(objT As clsGXTransactions) As String

        Dim strFullName As String = ""

        strFullName = System.IO.Path.GetFileNameWithoutExtension(glbConnections.Connection.FileName)

        strFullName = strFullName & " #" & Format(objT.AuditNumber, "0000000") & ".jpeg"

        strFullName = System.IO.Path.Combine(mgrGXPreferences.Settings.ImagesFolder, strFullName)

        Return strFullName

    End Function

    ''' <summary>
    ''' Returns whatever utlLocal.GetUniqueFileName yields for the standard path of the given
    ''' transaction. UpdateReceiptImageFile uses only the file-name part of the result as its rename
    ''' target.
    ''' </summary>
    Public Shared Function GetNewReceiptImagePathAndFileName(objT As clsGXTransactions) As String

        Dim strFullName = GetReceiptImagePathAndFileName(objT)

        Return utlLocal.GetUniqueFileName(strFullName)

    End Function

    ''' <summary>
    ''' Checks only the standard name for the transaction's current audit number. Files with other
    ''' names in the folder are not considered.
    ''' </summary>
    Public Shared Function ReceiptImageExists(objT As clsGXTransactions) As Boolean

        Dim strFullName As String = GetReceiptImagePathAndFileName(objT)

        If System.IO.File.Exists(strFullName) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Moves the receipt image of an edited transaction onto the name of its replacement. The name
    ''' embeds the audit number, and the replacement gets a new one. Images are moved only for
    ''' transactions added from the app that still have an image on disk. Any exception is
    ''' swallowed, so an image problem never turns an already committed edit into a failure.
    ''' </summary>
    Private Shared Sub UpdateReceiptImageFile(strEditTransactionID As String, objTo As clsGXTransactions)

        Try
            Dim objFrom = GetByKey(strEditTransactionID)

            ' Transactions not flagged WasAddedFromApp keep their image under the old name.
            If Not objFrom.WasAddedFromApp Then
                Return
            End If

            If Not ReceiptImageExists(objFrom) Then
                Return
            End If

            Dim strFromFullName = GetReceiptImagePathAndFileName(objFrom)
            Dim strToFullName = GetNewReceiptImagePathAndFileName(objTo)

            ' RenameFile takes a new name without folder, so the file stays in the images folder
            ' and only its name changes.
            My.Computer.FileSystem.RenameFile(strFromFullName, IO.Path.GetFileName(strToFullName))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Inserts a header and its details without opening a database transaction, so the caller must
    ''' provide one. A False return can come after the header and some details have been written,
    ''' which leaves it to the caller whether those writes are committed. No observer message is
    ''' broadcast here.
    ''' </summary>
    Public Shared Function SyncInsertTransaction(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails)) _
                                                     As Boolean

        obj.WasAddedByAccountant = True

        ' Any audit number on the incoming object is discarded before validation and insert, and
        ' the transaction is flagged as added by the accountant.
        obj.AuditNumber = 0

        If Not obj.IsValidForInsert(lstDetails, False) Then
            Return False
        End If

        prvGXTransactions.Insert(obj)

        For Each objDetail In lstDetails
            ' Details are validated with the second flag True here, whereas
            ' InsertTransactionPrivate passes False. Each detail is checked just before its own
            ' insert, so validation stops at the first invalid row.
            If Not objDetail.IsValidForInsert(False, True) Then
                Return False
            End If
            prvGXTransactionDetails.Insert(objDetail)
        Next

        ' Inventory is checked only after every detail is written so that the balance lookup can
        ' include the new rows. On failure the balance cache is rolled back for the header and all
        ' details.
        If Not CheckInventoryBalances(lstDetails) Then
            TransactionCacheRollback(obj, lstDetails)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Updates a header and its details without opening a database transaction, so the caller must
    ''' hold one. The stored header is read before the update so the method can tell whether this
    ''' update is the one that marks the transaction as reversed.
    ''' </summary>
    Public Shared Function SyncUpdateTransaction(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails)) As Boolean

        ' Must be read before prvGXTransactions.Update, otherwise the old and new
        ' TransactionIDBeingReversed would be the same.
        Dim objOldHeader = prvGXTransactions.GetByKey(obj.TransactionID)

        If Not obj.IsValidForUpdate(lstDetails, False) Then
            Return False
        End If

        prvGXTransactions.Update(obj)

        For Each objDetail In lstDetails
            If Not objDetail.IsValidForUpdate(False, True) Then
                Return False
            End If
            prvGXTransactionDetails.Update(objDetail)

            ' True only when the stored header was not reversed and the incoming one is. In that
            ' case each detail's commodity expense rows are deleted, as ReversePrivate does for
            ' locally reversed transactions.
            If objOldHeader.TransactionIDBeingReversed = String.Empty _
                    And obj.TransactionIDBeingReversed <> String.Empty Then
                prvGXTransactionCommoditiesExpense.DeleteByTransactionDetailID(objDetail.TransactionDetailID)
            End If

        Next

        Return True

    End Function

    ''' <summary>
    ''' Creates an unsaved header carrying the caller's values, the business's current GST and PST
    ''' settings, and an opening-balance flag. Only TransactionDate decides that flag.
    ''' </summary>
    Friend Shared Function GetStandardHeader(ByVal strScreenEnteredWith As String, strTransactionType As String, dtmTransactionDate As Date, strReference As String, strDescription As String, strInternalNotes As String, strExternalNotes As String) As clsGXTransactions

        '----------------------------------------------------------------------------------------------
        'Purpose: Return an new transaction with the standard values populated
        '----------------------------------------------------------------------------------------------

        Dim objTransaction = New clsGXTransactions

        objTransaction.ScreenEnteredWith = strScreenEnteredWith

        ' The same constant is stamped by GetReverseTransaction and CreateHistoricalOffsetPrivate,
        ' so keep all three in step when changing it.
        objTransaction.SoftwareVersionEnteredWith = 202603

        objTransaction.TransactionType = strTransactionType

        objTransaction.TransactionDate = dtmTransactionDate

        objTransaction.Reference = strReference

        objTransaction.Description = strDescription

        objTransaction.InternalNotes = strInternalNotes

        objTransaction.ExternalNotes = strExternalNotes

        ' Tax rates are copied onto the header so the transaction keeps the rates in force when it
        ' was created, even if the business settings change later.
        objTransaction.GSTRate = mgrGXBusinessInformation.Settings.GSTRate

        objTransaction.PSTRate = mgrGXBusinessInformation.Settings.PSTRate

        objTransaction.PSTBasis = mgrGXBusinessInformation.Settings.PSTBasis

        objTransaction.PSTDetail = mgrGXBusinessInformation.Settings.PSTDetail

        Dim objF = mgrGXFiscalYears.GetLeastRecentFiscalYear()
        ' .Date drops any time part before comparing. A transaction dated on or before the end of
        ' the least recent fiscal year is marked as an opening balance, and anything later is left
        ' with the default value.
        If objTransaction.TransactionDate.Date <= objF.FiscalYearEnd Then objTransaction.IsOpeningBalance = True

        Return objTransaction

    End Function

    ''' <summary>
    ''' Wraps GetStandardHeader with screen "GJ" and type "G". External notes are always empty for
    ''' general journal entries.
    ''' </summary>
    Public Shared Function GetGeneralJournalHeader(dtmTransactionDate As Date, strReference As String, strDescription As String, strInternalNotes As String, blnEdit As Boolean) As clsGXTransactions

        '----------------------------------------------------------------------------------------------
        'Purpose: Return a transaction with the values default from the supplied parameters
        '----------------------------------------------------------------------------------------------

        Return GetStandardHeader("GJ", "G", dtmTransactionDate, strReference, strDescription, strInternalNotes, "")

    End Function

    ''' <summary>
    ''' Builds a one-row journal detail list. It returns an empty list when both amounts are zero
    ''' and Nothing when the quantity sign conflicts with the account, so callers must tell an empty
    ''' list apart from Nothing. Only the Nothing case sets an error.
    ''' </summary>
    Public Shared Function GetGeneralJournalDetails(intDetailNumber As Integer, strAccountId As String, strDescription As String, decQuantity As Decimal, decDebitAmount As Decimal, decCreditAmount As Decimal) As List(Of clsGXTransactionDetails)

        '----------------------------------------------------------------------------------------------
        'Purpose: Return the detail object for a gl setup transaction
        '----------------------------------------------------------------------------------------------

        Dim lstDetails = New List(Of clsGXTransactionDetails)

        ' A zero row is not an error: the caller receives an empty list and glbError is left
        ' untouched.
        If decDebitAmount = 0 And decCreditAmount = 0 Then Return lstDetails

        Dim strColumn As String
        Dim decAmount As Decimal

        ' When both amounts are non-zero, the debit wins and the credit is ignored.
        If decDebitAmount <> 0 Then
            strColumn = "D"
            decAmount = decDebitAmount
        Else
            strColumn = "C"
            decAmount = decCreditAmount
        End If

        Dim objAccount = mgrGXAccounts.GetAccount(strAccountId)

        ' The quantity must be positive when posting to the account's default column and negative
        ' when posting against it; zero always passes. For example, with an account whose default
        ' column is "D": a credit of 100 with quantity 5 fails, while a credit of 100 with
        ' quantity -5 passes and is stored as column "C", quantity 5.
        If (objAccount.DefaultColumn = strColumn And decQuantity < 0) Or (objAccount.DefaultColumn <> strColumn And decQuantity > 0) Then
            glbError.SetError(-1243356244, 733, intDetailNumber, "", "", "")
            Return Nothing
        End If

        Dim objDetail = New clsGXTransactionDetails

        objDetail.AccountID = strAccountId

        objDetail.Description = strDescription

        objDetail.Column = strColumn

        objDetail.Amount = decAmount

        ' The sign has already been checked and the column carries the direction, so only the
        ' magnitude is stored.
        objDetail.Quantity = Math.Abs(decQuantity)

        objDetail.TransactionDetailType = "J"

        objDetail.QuantityLabel = objAccount.QuantityLabel
        ' "M" marks a main row; InsertTransactionPrivate uses "M" rows as parents for the "D" rows
        ' that follow them.
        objDetail.DetailRowType = "M"

        lstDetails.Add(objDetail)

        Return lstDetails

    End Function

    ''' <summary>
    ''' Opens the right editor for a stored transaction. The transaction must first pass
    ''' CanReverseTransaction with the edit flag set, which selects the edit wording of its errors.
    ''' Payroll transactions are then rejected. The result is True once a dialog has been shown,
    ''' whether or not the user saved anything, and False only when a gate or form initialisation
    ''' fails.
    ''' </summary>
    Public Shared Function EditTransaction(ByRef strTransactionID As String) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Control flow edit of a transaction
        '----------------------------------------------------------------------------------------------

        If CanReverseTransaction(strTransactionID, True) = False Then Return False

        ' Reloaded here because CanReverseTransaction takes the ID ByRef and the header fields are
        ' needed for routing.
        Dim objHeader = GetByKey(strTransactionID)

        'Payrolls cannot be edited
        If objHeader.TransactionType = "E" Then
            glbError.SetError(-1304283957, "", "", "")
            Return False
        End If

        ' "EN" and "PS" transactions that are not fully editable fall back to the quick editor
        ' after a tip. "GJ" always uses the general journal form, and every other screen code uses
        ' the quick editor.
        Select Case objHeader.ScreenEnteredWith
            Case "EN"   'Enter
                If Not objHeader.IsFullyEditable Then
                    mgrGXTip.Show(utlMsgBase.Tips.TipTransactionEditOld, "")
                    Return EditQuick(strTransactionID)
                Else
                    Return EditSTD(strTransactionID)
                End If
            Case "PS"   'POS
                If Not objHeader.IsFullyEditable Then
                    mgrGXTip.Show(utlMsgBase.Tips.TipTransactionEditOld, "")
                    Return EditQuick(strTransactionID)
                Else
                    Return EditPOS(strTransactionID)
                End If
            Case "GJ"
                Return EditGeneralJournal(strTransactionID)
            Case Else
                Return EditQuick(strTransactionID)
        End Select

    End Function

    ''' <summary>
    ''' Adds the CanEditQuick gate in front of the quick-edit dialog. Returns True after the dialog
    ''' closes, regardless of what the user did in it.
    ''' </summary>
    Private Shared Function EditQuick(strTransactionID As String) As Boolean

        If CanEditQuick(strTransactionID) = False Then Return False

        Dim frmT = New frmGXTransactionEditQuick

        ' The False argument is passed unchanged to the form's own ShowDialog overload.
        frmT.ShowDialog(strTransactionID, False)

        Return True

    End Function

    ''' <summary>
    ''' Runs the quick-edit checks in order: already reversed, inventory adjustment type "O", any
    ''' remittance, then the divider date for the current application mode. The first failing rule
    ''' sets its error and returns False.
    ''' </summary>
    Public Shared Function CanEditQuick(ByRef strTransactionID As String) As Boolean

        Dim objHeader = GetByKey(strTransactionID)

        ' A transaction that has already been reversed or used as a reversal cannot be
        ' quick-edited.
        If objHeader.TransactionIDBeingReversed <> String.Empty Then
            glbError.SetError(1818443452, "", "", "")
            Return False
        End If

        'Inventory adjustments
        If objHeader.TransactionType = "O" Then
            glbError.SetError(1091142942, "", "", "")
            Return False
        End If

        'Remittances cannot be edited
        If objHeader.RemittanceType <> String.Empty Then
            ' A remittance type other than "P", "G" or "S" still blocks the edit but sets no
            ' specific message.
            Select Case objHeader.RemittanceType
                Case "P"
                    glbError.SetError(-1038603656, "", "", "")
                Case "G"
                    glbError.SetError(-1200491076, "", "", "")
                Case "S"
                    glbError.SetError(1313066089, "", "", "")
            End Select

            Return False
        End If

        'Read divider date
        Dim dtmDividerDate As Date = mgrGXSystemSettings.Settings.DividerDate

        'Check against divider date and mode
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            ' Accountant mode may edit only up to and including the divider date. A transaction
            ' dated exactly on the divider date is allowed here but rejected in
            ' ClientDividingDateIsSet mode, which allows only later dates.
            Case mgrGXStatic.genmApplicationMode.Accountant
                If objHeader.TransactionDate > dtmDividerDate Then
                    glbError.SetError(-876325452, dtmDividerDate.ToString("d"), "", "")
                    Return False
                End If
            ' When no divider date is set in client mode, the date imposes no limit.
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                If objHeader.TransactionDate <= dtmDividerDate Then
                    glbError.SetError(-1951850291, dtmDividerDate.ToString("d"), "", "")
                    Return False
                End If
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
                'Continue
        End Select

        Return True

    End Function

    ''' <summary>
    ''' Shows the general journal form in edit mode. AEDialog must be set before InitializeForm, and
    ''' a failed initialisation returns False without showing the form.
    ''' </summary>
    Private Shared Function EditGeneralJournal(ByRef strTransactionID As String) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: GJ edit - show the GL Setup form
        '----------------------------------------------------------------------------------------------

        Dim frmT As New frmGXGeneralJournal
        ' Set before InitializeForm so the form initialises in dialog mode.
        frmT.AEDialog = True

        If frmT.InitializeForm(strTransactionID) = False Then Return False

        frmT.ShowDialog()

        Return True

    End Function

    ''' <summary>
    ''' Same sequence as EditGeneralJournal but with the point-of-sale form, used for "PS"
    ''' transactions that are fully editable.
    ''' </summary>
    Private Shared Function EditPOS(strTransactionID As String) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: POS edit
        '----------------------------------------------------------------------------------------------
        Dim frmT As New frmTransactionPointOfSale
        frmT.AEDialog = True

        If frmT.InitializeForm(strTransactionID) = False Then Return False

        frmT.ShowDialog()

        Return True

    End Function

    ''' <summary>
    ''' Same sequence with the standard entry form, used for "EN" transactions that are fully
    ''' editable.
    ''' </summary>
    Private Shared Function EditSTD(strTransactionID As String) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Enter edit
        '----------------------------------------------------------------------------------------------
        Dim frmT As New frmTransactionEdit
        frmT.AEDialog = True

        If frmT.InitializeForm(strTransactionID) = False Then Return False

        frmT.ShowDialog()

        Return True

    End Function

    ''' <summary>
    ''' This and the lookups below delegate directly to the prvGX providers; this class adds no
    ''' caching or checks of its own to them.
    ''' </summary>
    Public Shared Function GetByKey(strTransactionID As String) As clsGXTransactions
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a single clsGXTransactions object
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetByKey(strTransactionID)
    End Function

    ''' <summary>
    ''' Reads from the separate old bank reconciliation detail store, not from the current detail
    ''' table.
    ''' </summary>
    Public Shared Function GetOldDetailByKey(strTransactionDetailID As String) As clsGXOldBankRecTransactionDetails
        Return prvGXOldBankRecTransactionDetails.GetByKey(strTransactionDetailID)
    End Function

    Public Shared Function GetDetailByKey(strTransactionDetailID As String) As clsGXTransactionDetails
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a single clsGXTransactionDetails object
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactionDetails.GetByKey(strTransactionDetailID)
    End Function

    Public Shared Function GetDetailsListForTransactionID(strTransactionID As String) As List(Of clsGXTransactionDetails)
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a clsGXTransactionDetails List for a given Transaction ID
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactionDetails.GetListByTransactionID(strTransactionID)
    End Function

    Public Shared Function GetDetailsDictionaryForTransactionID(strTransactionID As String) As Dictionary(Of String, clsGXTransactionDetails)
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a clsGXTransactionDetails Dictionary for a given Transaction ID
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactionDetails.GetDictionaryByTransactionID(strTransactionID)
    End Function

    Public Shared Function GetLastDetailForAccountAndTransactionScreen(strAccountID As String, strTransactionScreen As String) As clsGXTransactionDetails
        '----------------------------------------------------------------------------------------------
        'Purpose: Get the last detail manually entered for the account in the screen that matches the code
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactionDetails.GetLastDetailForAccountAndTransactionScreen(strAccountID, strTransactionScreen)

    End Function

    ''' <summary>
    ''' Looks up the transaction with the highest audit number. If GetMaxAuditNumber fails it has
    ''' already shown the error and returns 0, and that 0 is then looked up.
    ''' </summary>
    Public Shared Function GetLastTransaction() As clsGXTransactions
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a single clsGXTransactions object
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetByAuditNumber(GetMaxAuditNumber)
    End Function

    ''' <summary>
    ''' Unlike GetLastTransaction, the maximum here is limited to transactions entered on the "PS"
    ''' screen.
    ''' </summary>
    Public Shared Function GetLastPOSTransaction() As clsGXTransactions
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a single clsGXTransactions object
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetByAuditNumber(prvGXTransactions.GetMaxAuditNumber("PS"))
    End Function

    ''' <summary>
    ''' Reads the highest audit number with a direct SQL query instead of going through the
    ''' provider.
    ''' </summary>
    Public Shared Function GetMaxAuditNumber() As Integer

        Try
            ' On any exception the error is both set and shown at once, unlike most methods here
            ' that only set it, and 0 is returned.
            Return glbConnections.Connection.GetItemInteger("SELECT Max(AuditNumber) FROM Transactions")
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
            Return 0
        End Try

    End Function

    Public Shared Function GetByFitid(strFitid As String) As clsGXTransactions
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a single clsGXTransactions object
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetByFitid(strFitid)
    End Function

    ''' <summary>
    ''' Returns the provider's count for the given account. The header comment states what is
    ''' counted.
    ''' </summary>
    Public Shared Function GetCountInventoryWithoutDetail(strAccountID As String) As Integer
        '----------------------------------------------------------------------------------------------
        'Purpose: Get count of transaction details with inventory account but without quantity
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactionDetails.GetCountInventoryWithoutDetail(strAccountID)
    End Function

    Public Shared Function GetDetailsDictionaryByAccountIDAndDate(strAccountID As String, dtmMinDate As Date,
                                                                  dtmMaxDate As Date, blnNoReversals As Boolean) As Dictionary(Of String, clsGXTransactionDetails)
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a clsGXTransactionDetails Dictionary for a given Account ID and Date Limits
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactionDetails.GetDictionaryByAccountIDAndDate(strAccountID, dtmMinDate, dtmMaxDate, blnNoReversals)
    End Function


    ''' <summary>
    ''' Expands the fiscal year into its begin and end dates and runs the same provider query as
    ''' GetDetailsListByAccountIDAndDate.
    ''' </summary>
    Public Shared Function GetDetailsListByAccountIDAndFiscalYear(strAccountID As String, objFiscalYear As clsGXFiscalYears, blnNoReversals As Boolean) As List(Of clsGXTransactionDetails)
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a clsGXTransactionDetails List for a given Account ID and Date Limits
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactionDetails.GetListByAccountIDAndDate(strAccountID, objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd, blnNoReversals)
    End Function

    Public Shared Function GetDetailsListByAccountIDAndDate(strAccountID As String, dtmMinDate As Date, dtmMaxDate As Date, blnNoReversals As Boolean) As List(Of clsGXTransactionDetails)
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a clsGXTransactionDetails List for a given Account ID and Date Limits
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactionDetails.GetListByAccountIDAndDate(strAccountID, dtmMinDate, dtmMaxDate, blnNoReversals)
    End Function

    Public Shared Function GetNextAuditNumber() As Integer
        '----------------------------------------------------------------------------------------------
        'Purpose: Get the next available audit number
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetNextAuditNumber
    End Function

    ''' <summary>
    ''' Builds combo-box history items from the distinct descriptions for a transaction type. Each
    ''' item is rebuilt with an empty key, so any key supplied by the provider is dropped and only
    ''' the text survives.
    ''' </summary>
    Public Shared Function LoadDescriptionHistory(strTransactionType As String) As List(Of AEListItemString)
        '----------------------------------------------------------------------------------------------
        'Purpose: Fill Description combo box with existing descriptions for populate history and tips.
        '----------------------------------------------------------------------------------------------

        Dim lstHistory As New List(Of AEListItemString)
        Dim strLookUp As New List(Of String)

        For Each item As AEListItemString In prvGXTransactions.GetUniqueDescriptionsAsListItems(strTransactionType)
            ' A new item is created instead of reusing the provider's, which is what clears the
            ' key.
            lstHistory.Add(New AEListItemString("", item.Text))
        Next

        lstHistory.Sort()

        Return lstHistory

    End Function

    ''' <summary>
    ''' Same data as LoadDescriptionHistory, but as plain strings.
    ''' </summary>
    Public Shared Function GetDescriptionHistoryList(strTransactionType As String) As List(Of String)
        '----------------------------------------------------------------------------------------------
        'Purpose: Return a sorted list of Descriptions by transaction type
        '----------------------------------------------------------------------------------------------

        Dim lstHistory = New List(Of String)

        For Each item As AEListItemString In prvGXTransactions.GetUniqueDescriptionsAsListItems(strTransactionType)
            lstHistory.Add(item.Text)
        Next

        ' List(Of String).Sort uses the default string comparer, which is culture-sensitive, so
        ' the order can differ from an ordinal sort.
        lstHistory.Sort()

        Return lstHistory

    End Function

    ''' <summary>
    ''' Whether reversed transactions appear follows the ShowReversed preference; callers cannot
    ''' override it here.
    ''' </summary>
    Public Shared Function GetTransactionsRecent(intRows As Integer) As List(Of clsGXTransactions)
        '----------------------------------------------------------------------------------------------
        'Purpose: Return the most recent amount of transactions
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetListRecent(intRows, mgrGXPreferences.Settings.ShowReversed)
    End Function

    Public Shared Function GetTransactionsByDate(dtmMinDate As Date, dtmMaxDate As Date) As List(Of clsGXTransactions)
        '----------------------------------------------------------------------------------------------
        'Purpose: Return transactions within two dates
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetByDate(dtmMinDate, dtmMaxDate)
    End Function

    Public Shared Function GetTransactionsByTransactionType(strTransactionType As String, dtmMinDate As Date, dtmMaxDate As Date) As List(Of clsGXTransactions)
        '----------------------------------------------------------------------------------------------
        'Purpose: Return transactions by transaction type and date
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetByTransactionTypeAndDate(strTransactionType, dtmMinDate, dtmMaxDate)
    End Function

    Public Shared Function GetTransactionsByScreenAndDate(strScreen As String, dtmMinDate As Date, dtmMaxDate As Date) As List(Of clsGXTransactions)
        '----------------------------------------------------------------------------------------------
        'Purpose: Return transactions by screen and date
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetByScreenAndDate(strScreen, dtmMinDate, dtmMaxDate)
    End Function

    Public Shared Function GetTransactionsByAuditNumberRange(intAuditNumberMin As Integer, intAuditNumberMax As Integer) As List(Of clsGXTransactions)
        Return prvGXTransactions.GetByAuditNumberRange(intAuditNumberMin, intAuditNumberMax)
    End Function

    Public Shared Function GetTransactionByAuditNumber(intAuditNumber As Integer) As clsGXTransactions
        '----------------------------------------------------------------------------------------------
        'Purpose: Get a single clsGXTransactions object
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetByAuditNumber(intAuditNumber)
    End Function

    ''' <summary>
    ''' Returns the point-of-sale tax choices in a fixed order: "N" always first, then "G" if GST is
    ''' used, "P" if PST is used, and "B" only when both are used. With both flags False the list
    ''' holds only "N".
    ''' </summary>
    Public Shared Function GetTaxesPointOfSale(blnUseGST As Boolean, blnUsePST As Boolean) As List(Of AEListItemString)
        '----------------------------------------------------------------------------------------------
        'Purpose: Return a list of items
        '----------------------------------------------------------------------------------------------

        Dim dicTaxes As Dictionary(Of String, AEListItemString) = mgrGXStatic.StSDictionary(mgrGXStatic.genmSStatic.TaxesColumn)
        Dim lstTaxes As New List(Of AEListItemString)

        ' Dictionary.Item throws KeyNotFoundException if the static taxes dictionary lacks any of
        ' these keys.
        lstTaxes.Add(dicTaxes.Item("N"))

        If blnUseGST Then lstTaxes.Add(dicTaxes.Item("G"))

        If blnUsePST Then lstTaxes.Add(dicTaxes.Item("P"))

        If blnUseGST And blnUsePST Then lstTaxes.Add(dicTaxes.Item("B"))

        Return lstTaxes

    End Function

    ''' <summary>
    ''' Maps a detail type code to the account type code it posts to. Several detail types share one
    ''' account type, and "X", "Y", "G", "H" and any unknown code map to an empty string.
    ''' </summary>
    Public Shared Function GetTransactionDetailAccountType(strTransactionDetailType As String) As String

        '----------------------------------------------------------------------------------------------
        'Purpose: Return the code for the type of account
        '----------------------------------------------------------------------------------------------

        Select Case strTransactionDetailType
            Case "X"
                Return String.Empty
            Case "Y"
                Return String.Empty
            Case "G"
                Return String.Empty
            Case "H"
                Return String.Empty
            Case "E"
                Return "E"
            Case "I"
                Return "I"
            Case "B"
                Return "B"
            ' "1", "2" and "3" all map to "R".
            Case "3"
                Return "R"
            Case "1"
                Return "R"
            Case "2"
                Return "R"
            Case "V"
                Return "V"
            Case "C"
                Return "C"
            Case "F"
                Return "C"
            Case "N"
                Return "N"
            Case "L"
                Return "N"
            Case "A"
                Return "A"
            Case "K"
                Return "A"
            Case "Q"
                Return "Q"
            Case "D"
                Return "D"
            ' "S" maps to "P", and "T", "A" and "K" all map to "A"; the detail code and account
            ' code are not always the same letter.
            Case "S"
                Return "P"
            Case "T"
                Return "A"
            Case "U"
                Return "L"
            Case "M"
                Return "L"
            Case "W"
                Return "L"
            Case Else
                Return String.Empty
        End Select

    End Function

    Public Shared Function GetLastAgriStabilityCommodityIDUsedByAccountID(strAccountID As String) As String

        '----------------------------------------------------------------------------------------------
        'Purpose: Get the most recently used AgriStability Commodity by AccountID
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactionDetails.GetLastAgriStabilityCommodityIDUsedByAccountID(strAccountID)

    End Function

    ''' <summary>
    ''' Delegates to the detail provider even though the result is a transaction ID.
    ''' </summary>
    Public Shared Function GetLastTransactionIDByDescriptionType(strDescription As String, strTransactionType As String) As String

        '----------------------------------------------------------------------------------------------
        'Purpose: Get the most recently used TransactionID by TransactionType
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactionDetails.GetLastTransactionIDByDescriptionType(strDescription, strTransactionType)

    End Function

    Public Shared Function GetCheques(dtmMinDate As Date, dtmMaxDate As Date, blnShowPrinted As Boolean) As List(Of clsGXTransactions)
        '----------------------------------------------------------------------------------------------
        'Purpose: Return cheques within two dates
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactions.GetChequeTransactions(dtmMinDate, dtmMaxDate, blnShowPrinted)

    End Function

    Public Shared Function GetInvoices(dtmMinDate As Date, dtmMaxDate As Date, blnShowPrinted As Boolean) As List(Of clsGXTransactions)
        '----------------------------------------------------------------------------------------------
        'Purpose: Return invoices within two dates
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactions.GetInvoiceTransactions(dtmMinDate, dtmMaxDate, blnShowPrinted)

    End Function

    ''' <summary>
    ''' Suggests the next cheque number as text. It returns an empty string when cheques are hidden,
    ''' when the transaction type is "D", when no account is given, or when the account's counter is
    ''' 0. IncrementChequeNumber advances that counter after a cheque is saved.
    ''' </summary>
    Public Shared Function GetNextChequeNumber(strAccountID As String, strTransactionType As String) As String

        '----------------------------------------------------------------------------------------------
        'Purpose: Return the next sequential cheque number for the account
        '----------------------------------------------------------------------------------------------

        If Not mgrGXPreferences.Settings.ShowCheques Then Return String.Empty

        If strTransactionType = "D" Then Return String.Empty

        If strAccountID = String.Empty Then Return String.Empty

        ' The account is looked up only after the cheap checks above, and its counter is read as
        ' stored, with no check that the number is unused.
        Dim intNextNumber = mgrGXAccounts.GetAccount(strAccountID).NextChequeNumber

        If intNextNumber = 0 Then
            Return String.Empty
        Else
            Return CStr(intNextNumber)
        End If

    End Function

    ''' <summary>
    ''' Builds the tax code rows shown during transaction entry by filtering the static
    ''' TaxesColumnTrans list by which taxes are in use. Rows appear in the static list's order.
    ''' When neither tax is used it returns one row of empty strings.
    ''' </summary>
    Public Shared Function GetTaxEvaluationCodeDataTableNew(blnUseGST As Boolean, blnUsePST As Boolean) As List(Of clsGXTaxesColumnTrans)

        '----------------------------------------------------------------------------------------------
        'Purpose: Return all tax codes 
        '----------------------------------------------------------------------------------------------

        Dim lstTaxes = New List(Of clsGXTaxesColumnTrans)

        Dim strText As String = String.Empty
        Dim strFrench As String = String.Empty

        ' With no taxes in use, a single blank row is returned so the caller still has one entry
        ' to bind.
        If Not blnUseGST And Not blnUsePST Then
            lstTaxes.Add(New clsGXTaxesColumnTrans("", "", "", "", ""))
            Return lstTaxes
        End If

        Dim dic As Dictionary(Of String, AEListItemString) = mgrGXStatic.StSDictionary(mgrGXStatic.genmSStatic.TransactionDetailType)

        'Build appropriate list
        For Each objTaxes As clsGXTaxesColumnTrans In mgrGXStatic.StSList(mgrGXStatic.genmSStatic.TaxesColumnTrans)

            'Both taxes
            If (objTaxes.ID = "B" Or objTaxes.ID = "T" Or objTaxes.ID = "A") Then
                ' "B", "T" and "A" rows appear only when both GST and PST are in use.
                If blnUseGST And blnUsePST Then lstTaxes.Add(New clsGXTaxesColumnTrans(objTaxes.ID, objTaxes.EnglishText, objTaxes.FrenchText, objTaxes.EnglishAbbrev, objTaxes.FrenchAbbrev))
            End If

            'GST Only
            If objTaxes.ID = "G" Then
                ' A GST row is added only when GST is used, and its text is shortened when PST is
                ' not used.
                If blnUseGST Then
                    strText = objTaxes.EnglishText
                    strFrench = objTaxes.FrenchText
                    If Not blnUsePST Then
                        ' Keeps everything before the first "(" and requires the text to contain
                        ' one, since InStr returns 0 when it is absent. For example, with "ABC
                        ' (DEF)" InStr gives 5, and Substring(0, 4) gives "ABC " with its trailing
                        ' space.
                        strText = strText.Substring(0, InStr(objTaxes.EnglishText, "(") - 1)
                        strFrench = strFrench.Substring(0, InStr(objTaxes.FrenchText, "(") - 1)
                    End If
                    lstTaxes.Add(New clsGXTaxesColumnTrans(objTaxes.ID, strText, strFrench, objTaxes.EnglishAbbrev, objTaxes.FrenchAbbrev))
                End If
            End If

            'PST Only
            If objTaxes.ID = "P" Then
                If blnUsePST Then
                    strText = objTaxes.EnglishText
                    strFrench = objTaxes.FrenchText
                    If Not blnUseGST Then
                        strText = strText.Substring(0, InStr(objTaxes.EnglishText, "(") - 1)
                        strFrench = strFrench.Substring(0, InStr(objTaxes.FrenchText, "(") - 1)
                    End If
                    lstTaxes.Add(New clsGXTaxesColumnTrans(objTaxes.ID, strText, strFrench, objTaxes.EnglishAbbrev, objTaxes.FrenchAbbrev))
                End If
            End If

            'No Tax
            If objTaxes.ID = "N" Then
                ' The "N" row is always added whatever the flags are.
                strText = objTaxes.EnglishText
                strFrench = objTaxes.FrenchText
                ' Without PST, the slash and configured PST name are removed from the no-tax
                ' wording; text with no such piece is left unchanged.
                If Not blnUsePST Then
                    strText = strText.Replace("/" & mgrGXBusinessInformation.Settings.PSTName, "")
                    strFrench = strFrench.Replace("/" & mgrGXBusinessInformation.Settings.PSTName, "")
                End If
                lstTaxes.Add(New clsGXTaxesColumnTrans(objTaxes.ID, strText, strFrench, objTaxes.EnglishAbbrev, objTaxes.FrenchAbbrev))
            End If

        Next

        Return lstTaxes

    End Function

    ''' <summary>
    ''' Decides how the opening-balance grid treats an account through four ByRef flags, all reset
    ''' to False first. Mandatory accounts are matched before account types, so a control account
    ''' never reaches the type rules below.
    ''' </summary>
    Public Shared Sub CanEditOpeningBalance(objAccount As clsGXAccounts, ByRef blnShowQty As Boolean, ByRef blnShowBal As Boolean, ByRef blnReadOnly As Boolean, ByRef blnMustUseSpecial As Boolean)

        '----------------------------------------------------------------------------------------------
        'Purpose: Set the appropriate booleans for the quantity, balance, and special function 
        '----------------------------------------------------------------------------------------------

        blnShowQty = False
        blnShowBal = False
        blnReadOnly = False
        blnMustUseSpecial = False

        ' Non-postable accounts leave every flag False, so nothing is shown.
        If Not objAccount.IsPostable Then Exit Sub

        ' Cases compare the account ID with the mandatory account settings; if two settings hold
        ' the same ID, the first matching case wins.
        Select Case objAccount.AccountID

            Case mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID
                Exit Sub

            ' GST and PST control accounts show their balance but cannot be edited.
            Case mgrGXMandatoryAccountSettings.Settings.GSTPaidAccountID, mgrGXMandatoryAccountSettings.Settings.GSTReceivedAccountID, mgrGXMandatoryAccountSettings.Settings.PSTPaidAccountID, mgrGXMandatoryAccountSettings.Settings.PSTReceivedAccountID
                blnShowQty = False
                blnShowBal = True
                blnReadOnly = True
                Exit Sub

            ' Receivables and payables are read-only, and neither quantity nor balance is shown.
            Case mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID, mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID
                blnReadOnly = True
                Exit Sub

        End Select

        ' Expense and income accounts show nothing.
        If objAccount.TypeCode = "E" Or objAccount.TypeCode = "I" Then Exit Sub

        Select Case objAccount.TypeCode

            Case "B", "R", "C", "N", "L"
                blnShowQty = False
                blnShowBal = True

            ' Inventory accounts show quantity and balance, but once an opening balance exists the
            ' special entry path becomes mandatory.
            Case "V"
                blnShowQty = True
                blnShowBal = True

                'Has the account already had any transactions entered for it?
                If prvGXTransactionDetails.HasOpeningBalance(objAccount.AccountID) Then
                    blnMustUseSpecial = True
                    Exit Sub
                End If

            Case Else
                blnShowQty = True
                blnShowBal = True

        End Select

    End Sub

    ''' <summary>
    ''' Checks that an opening balance's quantity and amount agree. For type "V", both must be
    ''' non-negative and either both zero or both non-zero. For other types, only a positive
    ''' quantity with a zero balance is rejected.
    ''' </summary>
    Public Shared Function ValidateOpeningBalance(objAccount As clsGXAccountBalance) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Return true if quantity and balance have the same sign
        '----------------------------------------------------------------------------------------------

        If objAccount.TypeCode = "V" Then
            ' For example, quantity -1 with any balance fails here, while quantity 0 with balance
            ' 0 passes every rule.
            If objAccount.Quantity < 0 Or objAccount.Balance < 0 Then
                glbError.SetError(-1282137646, 8, objAccount.AccountNumber, "", "", "")
                Return False
            ElseIf (objAccount.Quantity = 0 And objAccount.Balance > 0) Or (objAccount.Quantity > 0 And objAccount.Balance = 0) Then
                ' Covers quantity 0 with a positive balance and a positive quantity with balance
                ' 0, such as quantity 10 with balance 0.
                glbError.SetError(-730817981, 8, objAccount.AccountNumber, objAccount.AccountNumberString, "", "")
                Return False
            End If
        Else
            ' Negative quantities or balances are allowed for accounts other than "V".
            If objAccount.Quantity > 0 And objAccount.Balance = 0 Then
                glbError.SetError(-1029557388, 8, objAccount.AccountNumber, objAccount.AccountNumberString, "", "")
                Return False
            End If
        End If

        Return True

    End Function

    Public Shared Function GetReversedOriginalAuditByDetailID(strTransactionDetailID As String) As Integer
        '----------------------------------------------------------------------------------------------
        'Purpose: Return the audit number for the reversed transaction
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetReversedOriginalAuditByDetailID(strTransactionDetailID)
    End Function

    Public Shared Function GetReversedOriginalAuditByTransactionID(strTransactionDetailID As String) As Integer
        '----------------------------------------------------------------------------------------------
        'Purpose: Return the audit number for the reversed transaction
        '----------------------------------------------------------------------------------------------
        Return prvGXTransactions.GetReversedOriginalAuditByTransactionID(strTransactionDetailID)
    End Function

    ''' <summary>
    ''' Returns the contact of the first detail of type "G" or "X" in stored detail order.
    ''' </summary>
    Public Shared Function GetVendorForRecPay(iTransactionID As String) As clsGXContacts

        '----------------------------------------------------------------------------
        'Purpose: Get the customer from the DB
        '----------------------------------------------------------------------------

        Dim lstDetails As List(Of clsGXTransactionDetails)
        Dim objDetail As clsGXTransactionDetails
        Dim iContactID As String = ""

        ' If no detail matches, the contact ID stays empty and is still passed to GetContact.
        lstDetails = GetDetailsListForTransactionID(iTransactionID)
        For Each objDetail In lstDetails
            If objDetail.TransactionDetailType = "G" Or objDetail.TransactionDetailType = "X" Then
                iContactID = objDetail.ContactID
                Exit For
            End If
        Next
        'Returns with an empty contact object if customer data not available
        Return mgrGXContacts.GetContact(iContactID)
    End Function

    ''' <summary>
    ''' Despite its name, returns the difference between the positive and negative buckets as a
    ''' Decimal rather than a Boolean, so 0 means balanced. For example, a "W" header of 113 with
    ''' one debit-column detail of Total 100 and GSTAmount 13 gives 113 - 113 = 0.
    ''' </summary>
    Public Shared Function IsOutOfBalance(objTransHdr As clsGXMemorizedTransactions, dicDetail As Dictionary(Of Integer, clsGXMemorizedTransactionDetails)) As Decimal

        '----------------------------------------------------------------------------------
        'Purpose: return the difference if the memorized transaction is not in balance.
        '----------------------------------------------------------------------------------

        'determine what the "value" of the transaction any cash type amount, depending on type of transaction.
        Dim decHeaderAmount = objTransHdr.Amount
        Dim decHeaderAmountPos As Decimal 'positive amount making up balance
        Dim decHeaderAmountNeg As Decimal 'negative amount making up balance.
        ' Header types "D", "I" and "R" put the amount in the positive bucket, and "W", "B" and
        ' "P" put it in the negative one. Any other type leaves the header amount out of both
        ' buckets.
        Select Case objTransHdr.TransactionType
            Case "W"
                decHeaderAmountNeg = decHeaderAmount
            Case "D"
                decHeaderAmountPos = decHeaderAmount
            Case "I"
                decHeaderAmountPos = decHeaderAmount
            Case "B"
                decHeaderAmountNeg = decHeaderAmount
            Case "P"
                decHeaderAmountNeg = decHeaderAmount
            Case "R"
                decHeaderAmountPos = decHeaderAmount
        End Select

        'calc the totals per type balance.
        Dim decTotValue As Decimal
        ' Each detail's value is its total plus GST. The detail type's default column and the
        ' value's sign together pick the bucket.
        For Each objDetail As clsGXMemorizedTransactionDetails In dicDetail.Values
            'Accumulate the amount entered on each detail line.
            'A liability amount is considered negative. An Asset amount
            'is considered positive.
            decTotValue = objDetail.Total + objDetail.GSTAmount
            If decTotValue = 0 Then Continue For
            'object identifies a debit account.
            Dim bolIsADebitAccount As Boolean
            ' Debit or credit comes from the static detail-type table, not from the account, so
            ' two details on one account can land in different buckets.
            If mgrGXStatic.StTransactionDetailType(objDetail.TransactionDetailType).DefaultColumn = "D" Then
                bolIsADebitAccount = True
            Else
                bolIsADebitAccount = False
            End If
            'Is the value negative
            Dim bolIsNegativeValue As Boolean
            If decTotValue < 0 Then
                bolIsNegativeValue = True
                decTotValue = Math.Abs(decTotValue) 'make the value positive
            Else
                bolIsNegativeValue = False
            End If
            'Are we adding to the debits
            If (bolIsADebitAccount And Not bolIsNegativeValue) Or (Not bolIsADebitAccount And bolIsNegativeValue) Then
                ' A positive value on a debit-type detail or a negative value on a credit-type
                ' detail goes to the positive bucket. For example, -20 on a credit-type detail
                ' adds 20 here.
                decHeaderAmountPos += decTotValue
            Else
                decHeaderAmountNeg += decTotValue
            End If

        Next objDetail

        'What is the difference between the two buckets.
        Return decHeaderAmountPos - decHeaderAmountNeg
    End Function

    ''' <summary>
    ''' Returns whatever prvGXTransactions.GetLast20References yields; no sorting or filtering
    ''' happens in this class.
    ''' </summary>
    Public Shared Function GetReferenceHistoryList(strTransactionType As String) As List(Of String)
        '----------------------------------------------------------------------------------------------
        'Purpose: Return a sorted list of References by transaction type
        '----------------------------------------------------------------------------------------------

        Return prvGXTransactions.GetLast20References(strTransactionType)

    End Function

    ''' <summary>
    ''' Records a tax remittance in one database transaction. The remittance row is inserted first,
    ''' then the ledger transaction unless the remittance is zero-dollar, then the remittance ID is
    ''' written onto the listed details. Any False return leaves the Using block before Commit, and
    ''' exceptions are turned into a glbError message. The observer is notified only after a commit.
    ''' </summary>
    Public Shared Function InsertTaxRemittanceTransaction(intTaxType As mgrGXStatic.genmTaxRemittanceType, blnZeroDollarRemittance As Boolean, objRemittance As clsGXTaxRemittances, obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails), strTransDetailIDs As String) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: insert method
        '----------------------------------------------------------------------------------------------

        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                ' Validated before any write, so an invalid remittance returns before anything is
                ' inserted.
                If Not objRemittance.IsValidForInsert Then Return False

                prvGXTaxRemittances.Insert(objRemittance)

                ' A zero-dollar remittance is stored with no ledger transaction and no
                ' TransactionID.
                If Not blnZeroDollarRemittance Then   'this is normal if the amount is zero

                    'insert the transaction
                    If Not InsertTransactionPrivate(obj, lstDetails) Then Return False

                    ' The transaction ID exists only after InsertTransactionPrivate has run, so
                    ' the remittance row is updated afterwards to carry it.
                    objRemittance.TransactionID = obj.TransactionID

                    If Not objRemittance.IsValidForUpdate Then Return False

                    prvGXTaxRemittances.Update(objRemittance)

                End If

                ' assign the tax remittance id to the transaction detail records
                Dim blnReturn As Boolean = True

                ' GST remittances stamp the GST remittance column. Every other tax type, not only
                ' PST, stamps the PST column.
                Select Case intTaxType
                    Case mgrGXStatic.genmTaxRemittanceType.GST
                        blnReturn = prvGXTransactionDetails.UpdateTaxRemittanceIDs(True, objRemittance.TaxRemittanceID, strTransDetailIDs)
                    Case Else
                        blnReturn = prvGXTransactionDetails.UpdateTaxRemittanceIDs(False, objRemittance.TaxRemittanceID, strTransDetailIDs)
                End Select

                If Not blnReturn Then Return False

                dbX.Commit()

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        '--Broadcast the message
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)

        Return True

    End Function

    ''' <summary>
    ''' Posts a paycheque in one database transaction. The ledger transaction is inserted first so
    ''' its ID can be stored on the paycheque; then the paycheque, each supplied detail and the
    ''' employee are validated and updated in that order. Any failure returns False before Commit.
    ''' </summary>
    Public Shared Function InsertPayChequeTransaction(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails), objPayChequeToUpdate As clsGXPayCheques, lstPayChequeDetailsToUpdate As IEnumerable(Of clsGXPayChequeDetails), objEmployeeToUpdate As clsGXEmployees) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: insert method
        '----------------------------------------------------------------------------------------------

        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                'insert the transaction
                If Not InsertTransactionPrivate(obj, lstDetails) Then Return False

                ' The paycheque is marked posted and linked to the new transaction before it is
                ' validated.
                objPayChequeToUpdate.Posted = True
                objPayChequeToUpdate.TransactionID = obj.TransactionID
                If Not objPayChequeToUpdate.IsValidForUpdate Then Return False

                prvGXPayCheques.Update(objPayChequeToUpdate)

                ' The details are updated exactly as supplied; no fields are changed on them here.
                For Each objPayChequeDetail As clsGXPayChequeDetails In lstPayChequeDetailsToUpdate
                    If Not objPayChequeDetail.IsValidForUpdate Then Return False
                    prvGXPayChequeDetails.Update(objPayChequeDetail)
                Next

                'save the employee record
                If Not objEmployeeToUpdate.IsValidForUpdate Then Return False

                prvGXEmployees.Update(objEmployeeToUpdate)

                dbX.Commit()

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        '--Broadcast the message
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)

        Return True

    End Function

    ''' <summary>
    ''' Records a payroll remittance in one database transaction. The supplied remittance is cloned,
    ''' inserted, and linked to a ledger transaction when an amount was remitted. Remittance type 3
    ''' also flags the paycheques, and every given paycheque detail is stamped with the new
    ''' remittance ID.
    ''' </summary>
    Public Shared Function InsertPayrollRemittanceTransaction(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails), objRemit As clsGXPayrollRemittances, lstPayCheques As IEnumerable(Of clsGXPayCheques), lstPayChequeDetails As IEnumerable(Of clsGXPayChequeDetails)) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: insert method
        '----------------------------------------------------------------------------------------------

        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                'Create a new remittance record after removing any link to any earlier one
                'Note: The ID is cleared to zero in the Clone method of the clsGXPayrollRemittances class.
                objRemit = objRemit.Clone

                ' objRemit now refers to the clone. Reassigning a ByVal parameter does not change
                ' the caller's variable, so the caller's object is not the one inserted.
                If Not objRemit.IsValidForInsert Then Return False

                prvGXPayrollRemittances.Insert(objRemit)

                'Has an amount been remitted; if so insert the transaction that can be edited
                If obj.Amount <> 0 Then

                    'insert the transaction
                    If Not InsertTransactionPrivate(obj, lstDetails) Then Return False

                    objRemit.TransactionID = obj.TransactionID

                    If Not objRemit.IsValidForUpdate Then Return False

                    prvGXPayrollRemittances.Update(objRemit)
                End If

                ' Only remittance type 3 touches the paycheque records. For every other type,
                ' lstPayCheques is ignored.
                If objRemit.RemittanceType = 3 Then
                    For Each objPayCheque In lstPayCheques
                        objPayCheque.HSFRemitted = True
                        If Not objPayCheque.IsValidForUpdate Then Return False
                        prvGXPayCheques.Update(objPayCheque)
                    Next
                End If

                ' Each detail gets the ID of the newly inserted clone, so the details must be
                ' updated after the insert.
                For Each objPayChequeDetail In lstPayChequeDetails
                    objPayChequeDetail.PayrollRemittanceID = objRemit.PayrollRemittanceID
                    If Not objPayChequeDetail.IsValidForUpdate Then Return False
                    prvGXPayChequeDetails.Update(objPayChequeDetail)
                Next

                dbX.Commit()

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        '--Broadcast the message
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)

        Return True

    End Function


    ''' <summary>
    ''' WCB variant. Here the ledger transaction is inserted before the remittance, so the
    ''' TransactionID is already on the remittance when it is inserted and no follow-up update is
    ''' needed. The remittance is not cloned, and every paycheque is stamped with the new remittance
    ''' ID.
    ''' </summary>
    Public Shared Function InsertPayrollRemittanceWCBTransaction(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails), objRemit As clsGXPayrollRemittances, lstPayCheques As IEnumerable(Of clsGXPayCheques)) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: insert method
        '----------------------------------------------------------------------------------------------

        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                'Has an amount been remitted; if so insert the transaction that can be edited
                If obj.Amount <> 0 Then

                    'insert the transaction
                    If Not InsertTransactionPrivate(obj, lstDetails) Then Return False

                    ' When the amount is zero, TransactionID keeps whatever the caller set.
                    objRemit.TransactionID = obj.TransactionID

                End If

                ' Validation happens after the optional ledger insert, so a False here still
                ' leaves that insert uncommitted in the open transaction.
                If Not objRemit.IsValidForInsert Then Return False

                prvGXPayrollRemittances.Insert(objRemit)

                ' Runs after the insert because the paycheques need the new PayrollRemittanceID.
                For Each objPayCheque In lstPayCheques

                    objPayCheque.WCBPayrollRemittanceID = objRemit.PayrollRemittanceID

                    If Not objPayCheque.IsValidForUpdate Then Return False

                    prvGXPayCheques.Update(objPayCheque)

                Next

                dbX.Commit()

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        '--Broadcast the message
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)

        Return True

    End Function

    ''' <summary>
    ''' Standard insert: wraps InsertTransactionPrivate in its own database transaction and
    ''' afterwards broadcasts both the recorded message and the commodity check.
    ''' </summary>
    Public Shared Function InsertTransaction(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails), Optional blnAnalystApp As Boolean = False) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: insert method
        '----------------------------------------------------------------------------------------------

        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                If Not InsertTransactionPrivate(obj, lstDetails) Then Return False

                ' For transactions coming from the app, the pending app row with the same RowID is
                ' deleted in the same database transaction, so both changes commit together or not
                ' at all.
                If blnAnalystApp Then
                    mgrGXAppTransactions.DeleteAppTransactionByRowIDNoTransaction(obj.RowID)
                End If

                dbX.Commit()

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        '--Broadcast the message
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iCheckForCommodities)

        Return True

    End Function

    ''' <summary>
    ''' Edits a transaction by reversing the original and inserting the replacement in one database
    ''' transaction.
    ''' </summary>
    Public Shared Function ReverseInsertTransaction(strEditTransactionID As String, obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails)) As Boolean

        ' The reversal runs with blnAlreadyInTransaction True, so it neither opens its own
        ' transaction, nor runs the reversal inventory check, nor broadcasts; the new details are
        ' checked by InsertTransactionPrivate instead. The image is renamed only after Commit, so
        ' a failed rename cannot undo the edit.
        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                'Reverse
                If Not ReverseTansaction(strEditTransactionID, True) Then Return False

                'insert the transaction
                If Not InsertTransactionPrivate(obj, lstDetails) Then Return False

                'Insert completed
                dbX.Commit()

                'Rename image file
                UpdateReceiptImageFile(strEditTransactionID, obj)

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        '--Broadcast the message
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)
        ' Only the recorded and commodity messages are sent; iTransactionReversed is not broadcast
        ' on this path.
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iCheckForCommodities)

        Return True

    End Function

    ''' <summary>
    ''' Writes a header and its details; it never opens or commits a database transaction, so every
    ''' caller must hold one. Steps run in order: validate, insert header, then for each detail set
    ''' IDs and row order, save capital assets, validate and insert. After the loop it advances the
    ''' invoice or cheque counters and checks inventory.
    ''' </summary>
    Private Shared Function InsertTransactionPrivate(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails)) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: insert method
        '----------------------------------------------------------------------------------------------

        If Not obj.IsValidForInsert(lstDetails, False) Then Return False

        ' Insert gives the header its TransactionID, which every detail below needs.
        prvGXTransactions.Insert(obj)

        ' Row numbers are 1-based and follow the list order. ReversePrivate later pairs old and
        ' new details by this number.
        Dim intDetailRowNumber As Integer = 1
        Dim strParentID As String = String.Empty

        ' Example: rows typed M, D, D, M, D get orders 1 to 5. Rows 2 and 3 take row 1's ID as
        ' parent and row 5 takes row 4's. A "D" row before any "M" row gets an empty parent.
        For Each objDetail In lstDetails

            objDetail.TransactionID = obj.TransactionID
            objDetail.DetailRowOrder = intDetailRowNumber
            intDetailRowNumber += 1

            'Set the parent ID
            If objDetail.DetailRowType = "D" Then
                ' The parent is the most recent "M" row already inserted in this loop.
                objDetail.DetailRowParentID = strParentID
            End If

            'Update the capital asset
            If InsertUpdateCapitalAsset(obj, objDetail) = False Then Return False

            ' Capital assets are saved before the detail is validated so that the detail carries
            ' the asset ID it needs.
            If Not objDetail.IsValidForInsert(False, False) Then Return False

            prvGXTransactionDetails.Insert(objDetail)

            'Set the parent ID
            If objDetail.DetailRowType = "M" Then
                ' Read only after the insert, so a newly assigned detail ID is the one recorded as
                ' parent.
                strParentID = objDetail.TransactionDetailID
            End If

        Next

        'increment invoice number if screen was POS
        If obj.ScreenEnteredWith = "PS" Then IncrementInvoiceNumber(obj.Reference)

        'increment cheque number if tied to a bank account
        If obj.ScreenEnteredWith = "EN" And obj.PrintChecked And obj.Amount >= 0 Then
            ' Only "EN" transactions with PrintChecked and a non-negative amount advance the
            ' cheque counter, using the account of the first "H" row.
            For Each objDetail In lstDetails
                If objDetail.DetailRowType = "H" Then
                    IncrementChequeNumber(obj.Reference, objDetail.GetAccount)
                    Exit For
                End If
            Next
        End If

        ' A failure here happens after all rows are written. The balance cache is rolled back and
        ' the False return makes the caller skip Commit.
        If Not CheckInventoryBalances(lstDetails) Then
            TransactionCacheRollback(obj, lstDetails)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' For payroll-screen transactions, copies the edited Reference onto the linked paycheque as
    ''' its cheque number. Other screens, and payroll transactions without a paycheque, return True
    ''' without writing.
    ''' </summary>
    Private Shared Function UpdatePayCheque(obj As clsGXTransactions) As Boolean

        '--------------------------------------------------------------------------------------------------
        'Update Paycheck
        '--------------------------------------------------------------------------------------------------

        If obj.ScreenEnteredWith = "PR" Then

            ' No paycheque is found when this transaction is itself a reversal; that case is
            ' treated as success.
            Dim objPayCheque As clsGXPayCheques = prvGXPayCheques.GetByTransactionID(obj.TransactionID)

            'Paycheques can be reversed, ensure the new one is not a reverse
            If objPayCheque Is Nothing Then Return True

            objPayCheque.ChequeNumber = obj.Reference

            If Not objPayCheque.IsValidForUpdate() Then Return False

            prvGXPayCheques.Update(objPayCheque)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Saves the CCA schedule and the capital asset attached to a capital-asset detail ("C"); every
    ''' other detail type returns True immediately. New objects, recognised by an empty ID, are
    ''' inserted and their IDs copied back; existing ones are updated.
    ''' </summary>
    Private Shared Function InsertUpdateCapitalAsset(obj As clsGXTransactions, objDetail As clsGXTransactionDetails) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: insert or update  method
        '----------------------------------------------------------------------------------------------

        'If not capital asset exit out
        If objDetail.TransactionDetailType <> "C" Then Return True

        ' The schedule is handled before the asset so a newly inserted schedule's ID can be put on
        ' the asset before the asset is saved.
        If Not objDetail.CCASchedule101 Is Nothing Then

            'Handles all ccaschedule 101 items created with AG
            If objDetail.CCASchedule101.CCAScheduleID = String.Empty Then

                ' IsValidForInsert(True) and IsValidForUpdate(True) below take the same flag;
                ' either one failing stops the whole insert.
                If Not objDetail.CCASchedule101.IsValidForInsert(True) Then Return False
                'Get a temp var to insert into
                Dim objSchedule As clsGXCCASchedule = objDetail.CCASchedule101
                prvGXCCASchedule.Insert(objSchedule)
                objDetail.CCASchedule101 = objSchedule
                ' Links the asset to the new schedule. This assumes CapitalAsset is present
                ' whenever a new schedule is attached.
                objDetail.CapitalAsset.CCAScheduleID = objDetail.CCASchedule101.CCAScheduleID

            Else

                If Not objDetail.CCASchedule101.IsValidForUpdate(True) Then Return False
                'Get a temp var to update
                Dim objSchedule As clsGXCCASchedule = objDetail.CCASchedule101
                prvGXCCASchedule.Update(objSchedule)
                objDetail.CCASchedule101 = objSchedule

            End If

        End If

        ' A detail that has an asset ID but no loaded asset object has it loaded here, so the
        ' purchase date below is still refreshed.
        If objDetail.CapitalAsset Is Nothing Then
            'Fix for last-minute detail line delete in enter
            If objDetail.CapitalAssetID <> String.Empty Then objDetail.CapitalAsset = objDetail.GetCapitalAsset()
        End If

        ' Every save overwrites PurchaseDate with the transaction date, so changing a
        ' transaction's date moves the asset's purchase date with it.
        If Not objDetail.CapitalAsset Is Nothing Then

            'Set the purchase date
            objDetail.CapitalAsset.PurchaseDate = obj.TransactionDate

            'Handles all capital assets created with AG
            If objDetail.CapitalAssetID = String.Empty Then

                ' New assets use IsValidForInsert, while existing ones use IsValidForInsertUpdate.
                If Not objDetail.CapitalAsset.IsValidForInsert() Then Return False
                'Get a temp var to insert into
                Dim objAsset As clsGXCapitalAssets = objDetail.CapitalAsset
                prvGXCapitalAssets.Insert(objAsset)
                objDetail.CapitalAsset = objAsset
                objDetail.CapitalAssetID = objDetail.CapitalAsset.CapitalAssetID

            Else

                ' For example, a detail with CapitalAssetID filled in always takes this update
                ' branch, even during an insert.
                If Not objDetail.CapitalAsset.IsValidForInsertUpdate() Then Return False
                'Get a temp var to update
                Dim objAsset As clsGXCapitalAssets = objDetail.CapitalAsset
                prvGXCapitalAssets.Update(objAsset)
                objDetail.CapitalAsset = objAsset

            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Undoes the in-memory balance changes for a header and its details by passing each to
    ''' prvGXBalances.CacheEvent. Database rows are not touched; they are left to the caller's
    ''' uncommitted transaction.
    ''' </summary>
    Private Shared Sub TransactionCacheRollback(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails))

        '----------------------------------------------------------------------------------------------
        'Purpose: Rollback the local cache on error
        '----------------------------------------------------------------------------------------------

        prvGXBalances.CacheEvent(obj)

        ' Every detail goes through CacheEvent, not only inventory ones, since the cache may have
        ' been touched for any of them.
        For Each objDetail In lstDetails
            prvGXBalances.CacheEvent(objDetail)
        Next

    End Sub

    ''' <summary>
    ''' Advances the stored next invoice number only when the transaction used exactly that number.
    ''' </summary>
    Private Shared Function IncrementInvoiceNumber(strNextInvoiceNumber As String) As Boolean
        '----------------------------------------------------------------------------------------------
        'Purpose: Increment the next invoice number 
        '----------------------------------------------------------------------------------------------

        'Only increment if the reference used on the current transaction is the
        'same as the next available invoice number in the preferences record
        Dim intNextInvoiceNumber As Integer

        ' For example, a reference of "INV1005" fails TryParse and leaves the counter alone.
        If Not Integer.TryParse(strNextInvoiceNumber, intNextInvoiceNumber) Then
            'Next invoice number is not numeric
            Return True
        End If

        ' With NextInvoiceNumber 1005, the reference "1005" moves it to 1006, while "1004" leaves
        ' it at 1005.
        If (mgrGXPreferences.Settings.NextInvoiceNumber <> intNextInvoiceNumber) Then
            'Next invoice number was modified by the user - do not increment
            Return True
        End If

        'Create a clone
        Dim objP As clsGXPreferences = mgrGXPreferences.Settings.Clone

        With objP
            ' The clone is changed instead of the live settings object, so UpdatePreferences
            ' receives the new values as one record.
            .NextInvoiceNumber = .NextInvoiceNumber + 1
        End With

        mgrGXPreferences.UpdatePreferences(objP, True)

    End Function

    ''' <summary>
    ''' Sets a bank-type account's next cheque number from the reference just used. Accounts that
    ''' are missing or not of type "B" or "R" are skipped with success.
    ''' </summary>
    Private Shared Function IncrementChequeNumber(strReference As String, objAccount As clsGXAccounts) As Boolean
        '----------------------------------------------------------------------------------------------
        'Purpose: Increment the cheque number for the account
        '----------------------------------------------------------------------------------------------

        If objAccount Is Nothing Then Return True
        ' Only account types "B" and "R" keep a cheque counter.
        If objAccount.TypeCode <> "B" And objAccount.TypeCode <> "R" Then Return True

        ' A whole-number reference sets the counter to reference + 1, even if that goes backwards.
        ' For example, reference "250" sets next to 251 whatever the counter was.
        If IsNumeric(strReference) Then
            Dim intReference As Integer
            ' IsNumeric accepts text such as "1.5" or values too large for Integer that TryParse
            ' rejects; those fall back to adding 1.
            If Integer.TryParse(strReference, intReference) Then
                objAccount.NextChequeNumber = intReference + 1
            Else
                objAccount.NextChequeNumber += 1
            End If
        Else
            objAccount.NextChequeNumber += 1
        End If

        If Not objAccount.IsValidForUpdate(Nothing) Then
            Return False
        Else
            ' Success means the provider reported at least one updated row.
            Return prvGXAccounts.Update(objAccount) > 0
        End If

    End Function

    ''' <summary>
    ''' Quick-edit save. The new date must fall in the same fiscal year as the original date, and
    ''' the payroll cheque number is synced before the main update runs.
    ''' </summary>
    Public Shared Function UpdateTransactionQuickEdit(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails), dtmOriginalTransactionDate As Date) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Update method
        '----------------------------------------------------------------------------------------------

        Dim objOriginalFiscal As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmOriginalTransactionDate)

        Dim objCurrentFiscal As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(obj.TransactionDate)

        ' Fiscal years are compared by ID. Moving a date within its fiscal year is allowed, while
        ' crossing into another year is rejected and both boundary dates of the original year go
        ' into the message.
        If objCurrentFiscal.FiscalYearID <> objOriginalFiscal.FiscalYearID Then

            glbError.SetError(1970559371, objOriginalFiscal.FiscalYearBegin.ToShortDateString, objOriginalFiscal.FiscalYearEnd.ToShortDateString, "")
            Return False

        End If

        ' Runs before UpdateTransaction opens its database transaction, so the paycheque is
        ' written as a separate step.
        If Not UpdatePayCheque(obj) Then Return False

        Return UpdateTransaction(obj, lstDetails)

    End Function

    ''' <summary>
    ''' Updates a header and its details in one database transaction. Unlike
    ''' InsertTransactionPrivate, it does not renumber rows, advance counters or check inventory;
    ''' capital assets are saved after each detail update.
    ''' </summary>
    Public Shared Function UpdateTransaction(obj As clsGXTransactions, lstDetails As List(Of clsGXTransactionDetails)) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Update method
        '----------------------------------------------------------------------------------------------

        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                ' The header and the full detail list are validated together before anything is
                ' written.
                If Not obj.IsValidForUpdate(lstDetails, False) Then Return False

                prvGXTransactions.Update(obj)

                ' Each detail is re-pointed at the header, so details passed in with a different
                ' or empty TransactionID are moved to this transaction.
                For Each objDetail In lstDetails

                    objDetail.TransactionID = obj.TransactionID

                    If Not objDetail.IsValidForUpdate(False, False) Then Return False

                    prvGXTransactionDetails.Update(objDetail)

                    'Update the capital asset
                    If InsertUpdateCapitalAsset(obj, objDetail) = False Then Return False

                    'Update the capital asset
                    If InsertUpdateCapitalAsset(obj, objDetail) = False Then Return False

                Next

                dbX.Commit()

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        '--Broadcast the message
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)

        Return True

    End Function

    ''' <summary>
    ''' Header-only update. The details are neither validated nor written, and batch callers can
    ''' suppress the broadcast.
    ''' </summary>
    Public Shared Function UpdateTransaction(obj As clsGXTransactions, Optional blnSupressOverserverMessage As Boolean = False) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Update method
        '----------------------------------------------------------------------------------------------

        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                ' Nothing is passed for the details, and the second flag is True here, unlike the
                ' detail-aware overload.
                If Not obj.IsValidForUpdate(Nothing, True) Then Return False

                prvGXTransactions.Update(obj)

                dbX.Commit()

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        ' Callers that update many headers can suppress the message and broadcast once at the end.
        If Not blnSupressOverserverMessage Then '--Broadcast the message
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Replaces one description with another across stored transactions in one database
    ''' transaction. An empty replacement is rejected before anything is opened, while an empty
    ''' search text is passed to the provider as is.
    ''' </summary>
    Public Shared Function UpdateDescriptions(strFrom As String, strTo As String) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: description update method
        '----------------------------------------------------------------------------------------------

        If strTo = String.Empty Then
            glbError.SetError(-1515912925, "", "", "")
            Return False
        End If

        ' The provider's False return skips Commit, so a partial replacement is never committed.
        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                If Not prvGXTransactions.UpdateDescriptions(strFrom, strTo) Then Return False

                dbX.Commit()

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        '--Broadcast the message
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)

        Return True

    End Function

    ''' <summary>
    ''' Runs the warning prompts before a save, in this order: transaction date, reference reuse,
    ''' credit limit, inventory without quantity. The first prompt the user declines returns False.
    ''' Quick edits skip the date and credit-limit prompts.
    ''' </summary>
    Public Shared Function TransactionWarnings(obj As clsGXTransactions, lst As List(Of clsGXTransactionDetails), strTransactionIDBeingReversed As String, Optional blnIsQuickEdit As Boolean = False) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Confirm if the user wants to continue with a list of warnings 
        '----------------------------------------------------------------------------------------------

        '--Clear any existing message in the error utility
        glbError.ClearError()

        ' Date prompts are skipped for quick edits because UpdateTransactionQuickEdit already
        ' keeps the date inside its fiscal year.
        If Not blnIsQuickEdit Then
            ' Payments and receipts entered on the "EN" screen use the historical rules, which
            ' also cover the historical year.
            If obj.ScreenEnteredWith = "EN" And (obj.TransactionType = "P" Or obj.TransactionType = "R") Then
                'Historical transactions in Enter
                If Not ConfirmTransactionDateHistoricals(obj.TransactionDate, strTransactionIDBeingReversed) Then Return False
            Else
                If Not ConfirmTransactionDate(obj.TransactionDate, strTransactionIDBeingReversed) Then Return False
            End If
        End If
        ' Runs for quick edits too, because the reference can still change there.
        If Not ConfirmReferenceAlreadyUsed(obj.Reference, strTransactionIDBeingReversed) Then Return False

        'Confirm credit limit
        If Not blnIsQuickEdit Then
            If Not ConfirmCreditLimit(obj, lst, strTransactionIDBeingReversed) Then Return False
        End If

        'for inventory if there is no quantity
        If Not ConfirmInventoryNoQuantity(lst) Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Returns True without a prompt when the account already has any active schedule; otherwise
    ''' the user must confirm with OK, and Cancel returns False.
    ''' </summary>
    Public Shared Function ConfirmCapitalAsset101(objAccount As clsGXAccounts) As Boolean

        'Does the capital asset have any unassigned 101 schedules
        If mgrGXCCASchedule.GetActiveListByBookValueAccountID(objAccount.AccountID).Count > 0 Then Return True

        'prompt the user
        If utlMsg.ShowConfirmationCustomOKCustomCancel(utlMsg.GetString(-1099977850, "", "", ""), utlMsg.GetString(1949487834, "", "", ""), utlMsg.GetString(1835341236, "", "", "")) = DialogResult.Cancel Then

            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Asks for confirmation when the date is outside the current fiscal year but inside another
    ''' one. A reversal that keeps the original date is never questioned.
    ''' </summary>
    Private Shared Function ConfirmTransactionDate(dtmTransactionDate As Date, strTransactionIDBeingReversed As String) As Boolean
        '----------------------------------------------------------------------------------------------
        'Purpose:Date warning
        'Date should be within 1 year of an existing fiscal year 
        '----------------------------------------------------------------------------------------------

        Dim dtmOldTransactionDate As Date = glbConstants.cndtEmptyDate

        ' The original date is read only when this save replaces a reversed transaction.
        If strTransactionIDBeingReversed <> String.Empty Then
            dtmOldTransactionDate = prvGXTransactions.GetByKey(strTransactionIDBeingReversed).TransactionDate
        End If

        'reversing entry and the transaction date is same as that of the original, do not post warnings
        If dtmOldTransactionDate <> glbConstants.cndtEmptyDate AndAlso dtmOldTransactionDate = dtmTransactionDate Then Return True

        ' Dates in the current fiscal year pass with no prompt.
        If Not mgrGXFiscalYears.IsValidDateCurrentFiscal(dtmTransactionDate, True) Then

            ' A date outside every fiscal year passes silently, and any message left by the check
            ' is cleared.
            If Not mgrGXFiscalYears.IsValidDateAnyFiscal(dtmTransactionDate, True) Then

                glbError.ClearError()
                Return True

            End If

            ' This prompt offers OK and Cancel; only Cancel blocks the save.
            If utlMsg.ShowConfirmationCustomOK(utlMsg.GetString(168709673, "", "", ""), utlMsg.GetString(-842481436, "", "", "")) = DialogResult.Cancel Then

                glbError.ClearError()
                Return False

            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Historical variant of ConfirmTransactionDate. It also accepts the historical year, uses
    ''' Yes/No prompts, and adds a second prompt when the date falls in the least recent fiscal
    ''' year.
    ''' </summary>
    Private Shared Function ConfirmTransactionDateHistoricals(dtmTransactionDate As Date, strTransactionIDBeingReversed As String) As Boolean
        '----------------------------------------------------------------------------------------------
        'Purpose:Date warning for historical transactions
        '----------------------------------------------------------------------------------------------

        Dim dtmOldTransactionDate As Date = glbConstants.cndtEmptyDate

        If strTransactionIDBeingReversed <> String.Empty Then
            dtmOldTransactionDate = prvGXTransactions.GetByKey(strTransactionIDBeingReversed).TransactionDate
        End If

        'reversing entry and the transaction date is same as that of the original, do not post warnings
        If dtmOldTransactionDate <> glbConstants.cndtEmptyDate AndAlso dtmOldTransactionDate = dtmTransactionDate Then Return True

        ' Dates in the current fiscal year skip the first prompt but still reach the first-year
        ' check below.
        If Not mgrGXFiscalYears.IsValidDateCurrentFiscal(dtmTransactionDate, True) Then

            ' A date outside every year, including the historical one, returns True before the
            ' first-year check is reached.
            If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dtmTransactionDate, True) Then

                glbError.ClearError()
                Return True

            End If
            ' No here blocks the save and clears any message left by the date checks.
            If utlMsg.ShowConfirmation(168709673, "", "", "") = DialogResult.No Then

                glbError.ClearError()
                Return False

            End If

        End If

        'confirm if the date falls in the first fiscal year
        Dim objClosestFY As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmTransactionDate)
        ' The year is found from the transaction date and compared by ID with the least recent
        ' fiscal year.
        Dim objFirstFY As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear()
        ' A yes to the earlier prompt does not skip this one; a date in the first fiscal year can
        ' prompt twice.
        If objClosestFY.FiscalYearID = objFirstFY.FiscalYearID Then
            If utlMsg.ShowConfirmation(-1543613181, "", "", "") = DialogResult.No Then

                glbError.ClearError()
                Return False

            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Warns when a reference containing a digit is already used. Blank references and references
    ''' without digits, such as "Cash", are never checked, and the whole check can be turned off in
    ''' preferences.
    ''' </summary>
    Private Shared Function ConfirmReferenceAlreadyUsed(strReference As String, strTransactionIDBeingReversed As String) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Warn user if the Reference has already been used
        '----------------------------------------------------------------------------------------------

        If Not mgrGXPreferences.Settings.ShowDocumentNumberUsedWarning Then Return True

        'Does the Reference contain a number
        If Len(Trim(strReference)) > 0 _
        AndAlso utlCmn.ContainsNumber(strReference) _
        AndAlso prvGXTransactions.CountByReference(strReference, strTransactionIDBeingReversed) > 0 Then

            ' Only an explicit No blocks the save; the reference is then left for the user to
            ' change.
            If utlMsg.ShowConfirmation(-1066063802, strReference, "", "") = System.Windows.Forms.DialogResult.No Then
                Return False
            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Only receipt transactions ("R") are checked. The whole transaction amount, not the detail's
    ''' share, is compared with each customer's credit limit.
    ''' </summary>
    Private Shared Function ConfirmCreditLimit(obj As clsGXTransactions, lst As List(Of clsGXTransactionDetails), strTransactionIDBeingReversed As String) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Does the user want to go over their credit limit
        '----------------------------------------------------------------------------------------------

        'Check Credit Limit
        If obj.TransactionType <> "R" Then Return True

        ' Every qualifying "G" detail can prompt, so a receipt with two customer rows may ask
        ' twice.
        For Each objDetail As clsGXTransactionDetails In lst
            If objDetail.TransactionDetailType = "G" Then
                'Does the customer have a credit limit
                If objDetail.ContactID <> String.Empty Then
                    Dim objC = objDetail.GetContact
                    If Not objC Is Nothing Then
                        ' A credit limit of 0 makes any positive amount prompt; a detail whose
                        ' contact cannot be loaded is skipped.
                        If obj.Amount > objC.CreditLimit Then
                            If utlMsg.ShowConfirmation(2078595401, "", "", "") = DialogResult.No Then Return False
                        End If
                    End If
                End If
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Asks for confirmation for each detail that posts to an inventory-linked account with zero
    ''' quantity. On No, the error records that detail's row order.
    ''' </summary>
    Private Shared Function ConfirmInventoryNoQuantity(lst As List(Of clsGXTransactionDetails)) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Confirmation if inventory item has no quantity
        '----------------------------------------------------------------------------------------------

        For Each objDetail As clsGXTransactionDetails In lst
            'Is the account tied to inventory
            If objDetail.GetAccount.InventoryAccountID <> String.Empty Then
                ' Checked per detail, so several zero-quantity inventory rows mean several
                ' prompts.
                If objDetail.Quantity = 0 Then
                    If utlMsg.ShowConfirmation(218081979, "", "", "") = DialogResult.No Then
                        glbError.SetError(218081979, 733, objDetail.DetailRowOrder, "", "", "")
                        Return False
                    End If
                End If
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Stops at the first inventory account ("V") whose balance breaks a rule. A negative quantity
    ''' also sets the special flag that asks for an inventory adjustment. Quantity 0 with balance 0
    ''' passes, quantity 3 with balance 30 passes, and quantity -1 fails with that flag.
    ''' </summary>
    Private Shared Function CheckInventoryBalances(lst As List(Of clsGXTransactionDetails)) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Confirmation that inventory detail being added is not overdrafted 
        'At the time of the insert, check that the qty and bal >=0 at the time of the insert.
        'Reversed details will not be added in this code as they have been added
        'with the original transaction and are now being reversed
        'Accounts with no detail on them will thus get a balance of zero, this is by design
        'So this check must be done any time inventory is updated
        '----------------------------------------------------------------------------------------------

        Dim objBalance As clsGXAccountBalance = Nothing
        Dim objAccount As clsGXAccounts = Nothing
        ' Every detail on an inventory account is checked, so an account used on several rows is
        ' looked up once per row.
        For Each objDetail As clsGXTransactionDetails In lst
            objAccount = objDetail.GetAccount
            ' Only accounts of type "V" are checked; other details are skipped even if linked to
            ' inventory.
            If objAccount.TypeCode = "V" Then
                objBalance = mgrGXBalances.GetInventoryAccountBalance(objDetail.AccountID, "")
                'Add detail balance
                mgrGXBalances.GetInventoryAccountBalance(objDetail.AccountID, objDetail.TransactionID)
                ' A negative quantity is tested first, so quantity -1 with balance -5 reports the
                ' quantity error and the adjustment flag, not the balance error.
                If objBalance.Quantity < 0 Then
                    glbError.SetError(498764609, 733, objDetail.DetailRowGroup, objAccount.AccountString, "", "")
                    glbError.SpecialError = mgrGXStatic.genmSpecialErrorFlags.InventoryAdjustmentRequired
                    Return False
                ElseIf objBalance.Balance < 0 Then
                    glbError.SetError(865866641, 735, objDetail.DetailRowGroup, objAccount.AccountString, "", "")
                    Return False
                ElseIf objBalance.Quantity = 0 And objBalance.Balance > 0 Then
                    glbError.SetError(-1452947470, 733, objDetail.DetailRowGroup, objAccount.AccountString, "", "")
                    Return False
                ElseIf objBalance.Quantity > 0 And objBalance.Balance = 0 Then
                    glbError.SetError(1876900690, 735, objDetail.DetailRowGroup, objAccount.AccountString, "", "")
                    Return False
                End If
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Checks inventory after a reversal. Unlike CheckInventoryBalances, it collects every failing
    ''' account into one message instead of stopping at the first.
    ''' </summary>
    Private Shared Function CheckInventoryBalancesReverse(lst As List(Of clsGXTransactionDetails)) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Confirm the inventory balances after a reversal
        '----------------------------------------------------------------------------------------------

        Dim objAccount As clsGXAccounts = Nothing
        Dim objBalance As clsGXAccountBalance = Nothing
        Dim strErrorList As String = String.Empty

        ' An account appearing on several details is listed once per detail.
        For Each objDetail As clsGXTransactionDetails In lst
            objAccount = objDetail.GetAccount
            If objAccount.TypeCode = "V" Then
                objBalance = mgrGXBalances.GetInventoryAccountBalance(objDetail.AccountID, "")
                ' A negative quantity or differing signs fail. For example, quantity 5 with
                ' balance -10 gives signs 1 and -1 and is listed, while quantity 0 with balance 0
                ' passes.
                If objBalance.Quantity < 0 Or Math.Sign(objBalance.Quantity) <> Math.Sign(objBalance.Balance) Then
                    strErrorList += objAccount.AccountString & vbNewLine
                End If
            End If
        Next

        ' The account strings are joined with line breaks into a single error.
        If strErrorList <> String.Empty Then
            glbError.SetError(1717802539, 733, strErrorList, "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Updates one detail row in its own database transaction. No header validation and no observer
    ''' message take place.
    ''' </summary>
    Public Shared Function UpdateTransactionDetail(ByRef obj As clsGXTransactionDetails) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Update method
        '----------------------------------------------------------------------------------------------

        Try

            'Overrides any existing message in the error utility
            Using dbX = glbConnections.Connection.CreateTransaction

                If Not obj.IsValidForUpdate(False, False) Then Return False

                prvGXTransactionDetails.Update(obj)

                dbX.Commit()

            End Using

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Reverses a transaction in one of two modes. On its own it opens a database transaction,
    ''' checks inventory and broadcasts after Commit. Called with blnAlreadyInTransaction True, it
    ''' relies on the caller's transaction, skips the inventory check and does not broadcast, so the
    ''' caller must commit.
    ''' </summary>
    Public Shared Function ReverseTansaction(ByRef strTransactionID As String, Optional blnAlreadyInTransaction As Boolean = False) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: reverse a transaction
        '----------------------------------------------------------------------------------------------

        Try

            ' The nested mode is used by ReverseInsertTransaction, where the replacement's insert
            ' checks inventory.
            If blnAlreadyInTransaction Then
                'we already have one so just reverse the transaction
                If Not ReversePrivate(strTransactionID, False) Then Return False
            Else
                'Overrides any existing message in the error utility            
                Using dbX = glbConnections.Connection.CreateTransaction

                    'Reverse Transaction
                    If Not ReversePrivate(strTransactionID, True) Then Return False

                    ' Both messages below are sent only after Commit, and only in standalone mode.
                    dbX.Commit()

                End Using

                '--Broadcast the message
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionReversed)

            End If

        Catch EX As Exception

            glbError.SetError(EX, -1, "", "", "")
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Builds and stores the reversing entry, links the original to it, clears side records, and
    ''' adds a historical offset when the original is a first-day opening balance. It needs an open
    ''' database transaction from the caller.
    ''' </summary>
    Private Shared Function ReversePrivate(ByRef strTransactionID As String, blnCheckInventory As Boolean) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: reverse a transaction
        '----------------------------------------------------------------------------------------------

        'Get the original transaction header
        Dim objOldTransactionHeader As clsGXTransactions = GetByKey(strTransactionID)

        'Get the original transaction detail
        Dim lstOldTransactionDetails As List(Of clsGXTransactionDetails) = GetDetailsListForTransactionID(strTransactionID)

        'Create a new transaction header and detail.
        Dim objNewTransactionHeader As clsGXTransactions
        ' This list is replaced straight away by the result of GetReverseTransactionDetails.
        Dim lstNewTransactionDetails As New List(Of clsGXTransactionDetails)

        ' The header and details are built from clones, so the originals are unchanged until they
        ' are updated below, apart from the bank-rec flag that GetReverseTransactionDetails sets
        ' on them.
        objNewTransactionHeader = GetReverseTransaction(objOldTransactionHeader)
        lstNewTransactionDetails = GetReverseTransactionDetails(lstOldTransactionDetails)

        ' The reversal must pass both the normal insert rules and the reversal-specific ones
        ' before anything is written.
        If Not objNewTransactionHeader.IsValidForInsert(lstNewTransactionDetails, False) Then Return False
        If Not objNewTransactionHeader.IsValidAsReverse() Then Return False

        'Create the reverse entry
        prvGXTransactions.Insert(objNewTransactionHeader)

        'Look for errors
        For Each objDetail As clsGXTransactionDetails In lstNewTransactionDetails
            ' The new header's ID exists only after its insert, so it is assigned to each detail
            ' here.
            objDetail.TransactionID = objNewTransactionHeader.TransactionID
            If Not objDetail.IsValidForInsert(True, False) Then Return False
            prvGXTransactionDetails.Insert(objDetail)
        Next

        'Indicate the old transaction has been reversed
        objOldTransactionHeader.TransactionIDBeingReversed = objNewTransactionHeader.TransactionID

        ' Old and new details are paired by DetailRowOrder, which the clones keep. Each pairing
        ' needs a full pass over the new list, so the cost grows with the square of the detail
        ' count.
        For Each objOldTransactionDetail As clsGXTransactionDetails In lstOldTransactionDetails
            For Each objNewTransactionDetail As clsGXTransactionDetails In lstNewTransactionDetails
                ' If two old details share a row order, both end up pointing at the last matching
                ' new detail.
                If objOldTransactionDetail.DetailRowOrder = objNewTransactionDetail.DetailRowOrder Then
                    objOldTransactionDetail.TransactionDetailIDBeingReversed = objNewTransactionDetail.TransactionDetailID
                End If
            Next
        Next

        'Save changes
        If Not objOldTransactionHeader.IsValidForUpdate(lstOldTransactionDetails, False) Then Return False

        ' The old header now carries the reversing transaction's ID, which CanReverseTransaction
        ' and CanEditQuick later use to refuse a second reversal or edit.
        prvGXTransactions.Update(objOldTransactionHeader)

        For Each objOldTransactionDetail As clsGXTransactionDetails In lstOldTransactionDetails
            If Not objOldTransactionDetail.IsValidForUpdate(True, False) Then Return False
            prvGXTransactionDetails.Update(objOldTransactionDetail)
            ' Commodity expense rows of each reversed detail are deleted, as SyncUpdateTransaction
            ' does.
            prvGXTransactionCommoditiesExpense.DeleteByTransactionDetailID(objOldTransactionDetail.TransactionDetailID)
        Next

        'If a paycheque, reverse the paycheque
        If prvGXPayCheques.GetByTransactionID(strTransactionID) IsNot Nothing Then
            ' The paycheque is reversed with both the old and new transaction IDs, and its failure
            ' aborts the reversal.
            If Not mgrGXPayCheques.ReversePayCheque(objOldTransactionHeader.TransactionID, objNewTransactionHeader.TransactionID) Then Return False
        End If

        'if the transaction is an opening balance on the first day of the first valid fiscal year
        'then create the historical offset for it
        If objOldTransactionHeader.IsOpeningBalance And (objOldTransactionHeader.TransactionType <> "O") _
        And (objOldTransactionHeader.TransactionDate = mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin) Then
            ' Applies only to opening balances dated on the begin date of the first valid fiscal
            ' year, and not to type "O" transactions, which include the offsets this step creates.
            If Not CreateHistoricalOffsetPrivate(objOldTransactionHeader, lstOldTransactionDetails) Then Return False
        End If

        'Check for a positive quantity and balance
        If blnCheckInventory Then
            ' Runs last so the balances include the reversing details just written.
            If Not CheckInventoryBalancesReverse(lstNewTransactionDetails) Then Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Any value other than "C" becomes "C", so "D" gives "C" and an empty string also gives "C".
    ''' </summary>
    Public Shared Function ReverseColumn(strColumn As String) As String

        '----------------------------------------------------------------------------------------------
        'Purpose: reverse a D or C column
        '----------------------------------------------------------------------------------------------

        If strColumn = "C" Then Return "D"

        ' Callers must pass only "C" or "D" if a true flip is wanted.
        Return "C"

    End Function

    ''' <summary>
    ''' Clones the header and clears its identity fields so that the insert treats it as new. It
    ''' points at the original through TransactionIDBeingReversed. Amount, date, type and tax fields
    ''' are copied unchanged; the reversal comes from the flipped detail columns.
    ''' </summary>
    Private Shared Function GetReverseTransaction(objOld As clsGXTransactions) As clsGXTransactions

        '----------------------------------------------------------------------------------------------
        'Purpose: Get a new reversed transaction and return it.
        '----------------------------------------------------------------------------------------------

        Dim objNew As clsGXTransactions = objOld.Clone

        ' Clearing RowID, TransactionID and AuditNumber lets the insert assign fresh values.
        objNew.RowID = String.Empty
        objNew.TransactionID = String.Empty
        objNew.DateCreated = glbConstants.cndtEmptyDate
        objNew.TransactionIDBeingReversed = objOld.TransactionID
        objNew.SoftwareVersionEnteredWith = 202603
        objNew.AuditNumber = 0
        ' The localized prefix is added, then the whole description is cut to 50 characters, so
        ' long descriptions lose their ending.
        objNew.Description = utlCmn.TrimString(utlMsg.GetString(1989073309, "", "", "") & " " & objNew.Description, 50)

        Return objNew

    End Function

    ''' <summary>
    ''' Clones each detail with its column flipped, its identity fields cleared and a link to the
    ''' original detail. Remittance IDs are cleared so the reversal is not counted in an earlier tax
    ''' remittance.
    ''' </summary>
    Private Shared Function GetReverseTransactionDetails(lstOldDetails As List(Of clsGXTransactionDetails)) As List(Of clsGXTransactionDetails)

        '----------------------------------------------------------------------------------------------
        'Purpose: Get the details for the reversing entry
        '----------------------------------------------------------------------------------------------

        Dim lstNewDetails As New List(Of clsGXTransactionDetails)

        ' The returned list keeps the input order, so DetailRowOrder stays paired with the
        ' originals.
        For Each objOld As clsGXTransactionDetails In lstOldDetails
            Dim objNew As clsGXTransactionDetails = objOld.Clone
            objNew.RowID = String.Empty
            objNew.TransactionID = String.Empty
            objNew.TransactionDetailID = String.Empty
            ' The old ID is stored before the clone's ID is cleared, so each new detail points at
            ' its original.
            objNew.TransactionDetailIDBeingReversed = objOld.TransactionDetailID
            objNew.Description = utlCmn.TrimString(utlMsg.GetString(1989073309, "", "", "") & " " & objNew.Description, 50)
            ' The flip uses ReverseColumn, so any non-"C" column becomes "C".
            objNew.Column = ReverseColumn(objNew.Column)
            objNew.GSTRemittanceID = String.Empty
            objNew.PSTRemittanceID = String.Empty
            ' A cleared original gets an uncleared reversal. An uncleared original and its
            ' reversal are both marked cleared, and because the original object is changed here,
            ' ReversePrivate's later update stores that flag on the original row.
            If objOld.ItemClearedOnBankRec = "Y" Then
                objNew.ItemClearedOnBankRec = "N"
            Else
                objOld.ItemClearedOnBankRec = "Y"
                objNew.ItemClearedOnBankRec = "Y"
            End If
            lstNewDetails.Add(objNew)
        Next

        Return lstNewDetails

    End Function

    ''' <summary>
    ''' Lists the reasons a transaction cannot be reversed or edited, checked in order until the
    ''' first failure. Every rule sets an error before returning False, and blnIsEditReverse chooses
    ''' between edit and reversal wording where the two differ.
    ''' </summary>
    Public Shared Function CanReverseTransaction(ByRef strTransactionID As String, blnIsEditReverse As Boolean) As Boolean

        '----------------------------------------------------------------------------------------------
        'Purpose: Confirm if a transaction can be reversed
        '----------------------------------------------------------------------------------------------

        Dim objTransaction As clsGXTransactions = GetByKey(strTransactionID)

        Dim lstDetails As List(Of clsGXTransactionDetails) = GetDetailsListForTransactionID(objTransaction.TransactionID)

        ' Opening balances can be reversed only when they are payments or receipts.
        If objTransaction.IsOpeningBalance And (objTransaction.TransactionType <> "P" And objTransaction.TransactionType <> "R") Then
            glbError.SetError(1841892884, "", "", "")
            Return False
        End If

        ' A transaction that is already a reversal, or has already been reversed, is refused.
        If objTransaction.TransactionIDBeingReversed <> String.Empty Then
            glbError.SetError(-1415560334, "", "", "")
            Return False
        End If

        'Remittances cannot be reversed
        If objTransaction.RemittanceType <> String.Empty Then
            ' As in CanEditQuick, an unknown remittance type blocks the reversal without a
            ' specific message.
            Select Case objTransaction.RemittanceType
                Case "P"
                    glbError.SetError(-1149019542, "", "", "")
                Case "G"
                    glbError.SetError(-136274446, "", "", "")
                Case "S"
                    glbError.SetError(-136274107, "", "", "")
            End Select
            Return False
        End If

        ' Any payments recorded against the transaction must be removed before it can be reversed.
        If prvGXTransactions.HasPayments(strTransactionID) Then
            If blnIsEditReverse Then
                glbError.SetError(2067536891, "", "", "")
            Else
                glbError.SetError(2090652613, "", "", "")
            End If
            Return False
        End If

        'Capital asset cannot have been sold
        For Each objDetail As clsGXTransactionDetails In lstDetails
            'If capital assets have been disposed of then the disposition must first be removed before it can be reversed
            If objDetail.TransactionDetailType = "C" Then
                ' A capital asset that is no longer available for sale has been disposed of, and
                ' that disposal blocks the reversal of the purchase.
                If Not prvGXCapitalAssets.IsAvailableForSale(objDetail.CapitalAssetID, String.Empty) Then
                    If blnIsEditReverse Then
                        glbError.SetError(700886479, "", "", "")
                    Else
                        glbError.SetError(-1467445279, "", "", "")
                    End If
                    Return False
                End If
            End If
            'In Accountant mode these details cannot be reversed
            If mgrGXSystemSettings.Settings.ApplicationMode = mgrGXStatic.genmApplicationMode.Accountant And objDetail.TransactionDetailType = "F" Then
                ' In Accountant mode any "F" detail blocks the reversal.
                If blnIsEditReverse Then
                    glbError.SetError(2025961857, "", "", "")
                Else
                    glbError.SetError(1699813867, "", "", "")
                End If
                Return False
            End If

        Next

        'Read divider date
        Dim dtmDividerDate As Date = mgrGXSystemSettings.Settings.DividerDate

        'Check against divider date and mode
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            ' Same divider-date rule as CanEditQuick: Accountant mode allows dates up to and
            ' including the divider, and client mode with a divider allows only later dates.
            Case mgrGXStatic.genmApplicationMode.Accountant
                If objTransaction.TransactionDate > dtmDividerDate Then
                    If blnIsEditReverse Then
                        glbError.SetError(-876325452, dtmDividerDate.ToString("d"), "", "")
                    Else
                        glbError.SetError(908001098, dtmDividerDate.ToString("d"), "", "")
                    End If
                    Return False
                End If
            ' Transactions dated on the divider date itself are blocked in this mode.
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                If objTransaction.TransactionDate <= dtmDividerDate Then
                    If blnIsEditReverse Then
                        glbError.SetError(-1951850291, dtmDividerDate.ToString("d"), "", "")
                    Else
                        glbError.SetError(774354021, dtmDividerDate.ToString("d"), "", "")
                    End If
                    Return False
                End If
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
                'Continue
        End Select

        Return True

    End Function

    ''' <summary>
    ''' Builds and inserts the type "O" offset for a reversed first-day opening balance. Customer
    ''' and supplier lines move to receivables and payables, remittance-tied tax lines can keep
    ''' their accounts, and everything else moves to retained earnings. Every line's column is
    ''' flipped. It runs inside ReversePrivate's database transaction through
    ''' InsertTransactionPrivate.
    ''' </summary>
    Friend Shared Function CreateHistoricalOffsetPrivate(objTrans As clsGXTransactions, _
                                                         lstDetails As List(Of clsGXTransactionDetails)) As Boolean

        '--------------------------------------------------------------------------------------------------
        'Purpose: Create the offset that will be held in retained earnings
        '--------------------------------------------------------------------------------------------------

        Dim blnIsYear2 As Boolean = mgrGXBusinessInformation.IsFirstYear
        ' blnIsYear2 holds mgrGXBusinessInformation.IsFirstYear as it stands, and the tax rules
        ' below keep an account only when it is False.
        Dim objOffsetT As clsGXTransactions
        Dim objOffsetD As clsGXTransactionDetails
        Dim lstOffsetTD As New List(Of clsGXTransactionDetails)
        Dim blnMoveAccountToRetainedEarnings As Boolean

        ' The header is cloned and its identity is cleared so that InsertTransactionPrivate stores
        ' it as a new transaction.
        objOffsetT = objTrans.Clone
        With objOffsetT
            .Amount = 0
            ' Receipts get one localized description and every other type gets another; the same
            ' text is copied to each detail.
            If objTrans.TransactionType = "R" Then
                .Description = utlMsg.GetString(-96865838, "", "", "")
            Else
                .Description = utlMsg.GetString(1065933576, "", "", "")
            End If
            .TransactionIDBeingReversed = String.Empty
            .RowID = String.Empty
            .TransactionID = String.Empty
            .AuditNumber = 0
            .SoftwareVersionEnteredWith = 202603
            .DateCreated = glbConstants.cndtEmptyDate
            ' The reference is a fixed localized string, so ConfirmReferenceAlreadyUsed is not
            ' involved here; this path shows no prompts.
            .Reference = utlMsg.GetString(-361597639, "", "", "")
            .TransactionType = "O"
        End With

        'Create the details, for the historical offset entries all accounts are transferred to retained earnings unless they relate to a remittance
        For Each objD As clsGXTransactionDetails In lstDetails

            ' Each original detail yields exactly one offset detail, in the same order.
            objOffsetD = objD.Clone

            With objOffsetD

                'assume this account is not to be moved into retained earnings
                blnMoveAccountToRetainedEarnings = False

                ' Customer rows ("G") go to receivables and supplier rows ("X") go to payables,
                ' whatever account they used.
                Select Case objD.TransactionDetailType
                    Case "G"
                        'customer
                        .AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID
                    Case "X"
                        .AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID
                    Case Else

                        ' Loaded for each detail, but the rules below only use the detail's
                        ' current AccountID.
                        Dim objAcct As clsGXAccounts = mgrGXAccounts.GetAccount(objD.AccountID)

                        ' The account is matched before any change. A tax account is kept, with
                        ' its remittance link cleared, only when the detail type matches that tax
                        ' side and IsFirstYear is False.
                        Select Case .AccountID
                            Case mgrGXMandatoryAccountSettings.Settings.GSTPaidAccountID
                                'if remittance related -then keep the account and remove the remittance ID
                                If objD.TransactionDetailType = "T" And Not blnIsYear2 Then
                                    objOffsetD.GSTRemittanceID = String.Empty
                                Else
                                    blnMoveAccountToRetainedEarnings = True
                                End If
                            Case mgrGXMandatoryAccountSettings.Settings.GSTReceivedAccountID
                                'if remittance related -then keep the account and remove the remittance ID
                                If objD.TransactionDetailType = "U" And Not blnIsYear2 Then
                                    objOffsetD.GSTRemittanceID = String.Empty
                                Else
                                    blnMoveAccountToRetainedEarnings = True
                                End If
                            Case mgrGXMandatoryAccountSettings.Settings.PSTPaidAccountID
                                ' PST lines can keep their account only when PSTDetail is "S";
                                ' otherwise they always move.
                                If mgrGXBusinessInformation.Settings.PSTDetail = "S" Then
                                    If objD.TransactionDetailType = "P" And Not blnIsYear2 Then
                                        objOffsetD.PSTRemittanceID = String.Empty
                                    Else
                                        blnMoveAccountToRetainedEarnings = True
                                    End If
                                Else
                                    blnMoveAccountToRetainedEarnings = True
                                End If
                            Case mgrGXMandatoryAccountSettings.Settings.PSTReceivedAccountID
                                If mgrGXBusinessInformation.Settings.PSTDetail = "S" Then
                                    If objD.TransactionDetailType = "Z" And Not blnIsYear2 Then
                                        objOffsetD.PSTRemittanceID = String.Empty
                                    Else
                                        blnMoveAccountToRetainedEarnings = True
                                    End If
                                Else
                                    blnMoveAccountToRetainedEarnings = True
                                End If
                            Case Else
                                blnMoveAccountToRetainedEarnings = True
                        End Select

                        'Move the account to retained earnings
                        If blnMoveAccountToRetainedEarnings Then
                            ' Retained earnings takes every line not kept above.
                            .AccountID = mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID
                        End If
                End Select
                'Reverse the detail.
                .Column = CStr(IIf(.Column = "C", "D", "C"))
                ' Every offset line uses the header's description instead of its own.
                .Description = objOffsetT.Description
                .TransactionDetailIDBeingReversed = String.Empty
                .RowID = String.Empty
                .TransactionDetailID = String.Empty
                .TransactionID = String.Empty
                .CapitalAssetID = String.Empty
                .ContactID = String.Empty
                ' Detail type "O" matches the header type, so reversing this offset later does not
                ' create another offset.
                .TransactionDetailType = "O"
            End With 'objOffsetD
            ' The column flip above uses IIf, which returns Object, so CStr converts it back
            ' before assignment.
            lstOffsetTD.Add(objOffsetD)
        Next objD
        'insert the transactions
        If Not InsertTransactionPrivate(objOffsetT, lstOffsetTD) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Splits an amount into net total, GST and PST by tax code: "N" adds taxes on top, "T"
    ''' includes GST, "P" includes PST, "B" includes both, and "U" keeps taxes the caller entered.
    ''' Results come back through the ByRef arguments. decPST is written only where blnPSTChecked
    ''' allows, so otherwise the caller's incoming value stays. Any other code assigns nothing.
    ''' </summary>
    Public Shared Sub CalculateTaxTransactionEdit(decAmount As Decimal, strGSTUsed As String, strPSTUsed As String, blnPSTChecked As Boolean, strTaxCode As String, decGSTRate As Decimal, decPSTRate As Decimal, decPSTGSTRate As Decimal, ByRef decGST As Decimal, ByRef decPST As Decimal, ByRef decTotal As Decimal, Optional intDecimals As Integer = 2)

        '----------------------------------------------------------------------------------------------
        'Purpose: Calculate the Tax Totals
        '----------------------------------------------------------------------------------------------

        If decAmount = 0 Then
            ' A zero amount clears all three outputs whatever the code is.
            decGST = 0
            decPST = 0
            decTotal = 0
            Exit Sub
        End If

        ' decPSTGSTRate is used for PST whenever GST is also in use; decPSTRate is used only in
        ' the PST-only branches.
        Select Case strTaxCode

            Case "N"

                ' Example: amount 100 with GST rate 0.05 and combined PST rate 0.07, both taxes
                ' used and PST checked, gives GST 5.00, PST 7.00 and total 100. The amount is
                ' already net.
                If strGSTUsed = "Y" And strPSTUsed = "Y" Then
                    decGST = utlCmn.Round(decAmount * decGSTRate, intDecimals)
                    If blnPSTChecked Then
                        decPST = utlCmn.Round(decAmount * decPSTGSTRate, intDecimals)
                    End If
                ElseIf strGSTUsed = "Y" Then
                    decGST = utlCmn.Round(decAmount * decGSTRate, intDecimals)
                    If blnPSTChecked Then
                        decPST = 0
                    End If
                ElseIf strPSTUsed = "Y" Then
                    decGST = 0
                    If blnPSTChecked Then
                        decPST = utlCmn.Round(decAmount * decPSTRate, intDecimals)
                    End If
                End If

                decTotal = decAmount

            ' GST-inclusive: amount 105 at rate 0.05 gives GST 105 × (1/1.05) × 0.05 = 5.00 and
            ' total 100. PST, when used and checked, is then taken on 100.
            Case "T"

                decGST = utlCmn.Round((decAmount * (1 / (1 + decGSTRate))) * decGSTRate, intDecimals)
                If blnPSTChecked Then
                    If strPSTUsed = "Y" Then
                        decPST = utlCmn.Round((decAmount - decGST) * decPSTGSTRate, intDecimals)
                    Else
                        decPST = 0
                    End If
                End If
                ' PST stays outside the net total here; only GST is removed from the amount.
                decTotal = decAmount - decGST

            ' PST-inclusive: amount 107 at combined rate 0.07 gives PST 7.00 and total 100. With
            ' GST in use, GST is then (107 − 7) × 0.05 = 5.00.
            Case "P"

                If strGSTUsed = "Y" Then
                    If blnPSTChecked Then
                        decPST = utlCmn.Round(decAmount * (1 / (1 + decPSTGSTRate)) * decPSTGSTRate, intDecimals)
                    End If
                    ' When PST is not checked, decPST still holds the caller's value, and that
                    ' value is subtracted before GST is computed.
                    decGST = utlCmn.Round((decAmount - decPST) * decGSTRate, intDecimals)
                Else
                    If blnPSTChecked Then
                        decPST = utlCmn.Round(decAmount * (1 / (1 + decPSTRate)) * decPSTRate, intDecimals)
                    End If
                    decGST = 0
                End If

                decTotal = decAmount - decPST

            ' Both-inclusive: amount 112 with rates 0.05 and 0.07 gives combined tax 112 ×
            ' (1/1.12) × 0.12 = 12.00, GST (112 − 12) × 0.05 = 5.00, PST 7.00 and total 100.
            Case "B"

                'Purpose: Inclusive of Both GST and PST
                Dim decGSTIncl As Decimal
                ' The combined tax is rounded once, and PST takes the remainder, so rounding
                ' differences fall on PST.
                decGSTIncl = utlCmn.Round(decAmount * (1 / (1 + decGSTRate + decPSTGSTRate)) * (decGSTRate + decPSTGSTRate), intDecimals)
                decGST = utlCmn.Round((decAmount - decGSTIncl) * decGSTRate, intDecimals)
                If blnPSTChecked Then decPST = decGSTIncl - decGST
                decTotal = decAmount - decGST - decPST

                'The above calculation does not necessarily produce the same result as the others.
                'Work down $0.01 and up $0.01 around the total in hopes of finding an exact match.

                Dim decTestAmount As Decimal
                Dim decTestGST As Decimal
                Dim decTestPST As Decimal
                Dim decTestTotal As Decimal

                ' Tries totals one cent below, at and above the first result with code "N", three
                ' values in all, and keeps the first whose total plus taxes equals the amount. If
                ' none matches, the first-pass results stay.
                For decTestAmount = (decTotal - 0.01D) To (decTotal + 0.01D) Step 0.01D
                    CalculateTaxTransactionEdit(decTestAmount, strGSTUsed, strPSTUsed, blnPSTChecked, "N", decGSTRate, decPSTRate, decPSTGSTRate, decTestGST, decTestPST, decTestTotal, intDecimals)
                    ' In the example above, total 100.00 gives 100 + 5 + 7 = 112 under "N", so
                    ' those figures are kept.
                    If decAmount = decTestTotal + decTestGST + decTestPST Then
                        decTotal = decTestTotal
                        decGST = decTestGST
                        decPST = decTestPST
                        Exit Sub
                    End If
                Next

            ' Taxes entered by the user are not recalculated. The SubtractTaxesFromTotal
            ' preference decides whether they come out of the amount or the amount is taken as the
            ' net total.
            Case "U"
                If mgrGXPreferences.Settings.SubtractTaxesFromTotal Then
                    decTotal = decAmount - decGST - decPST
                Else
                    decTotal = decAmount
                End If
        End Select

    End Sub

End Class
