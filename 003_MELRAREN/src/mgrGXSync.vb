' Merges the changes recorded in an accountant's copy of the database, delivered as a zip transfer
' file, into the user's local database. Sync unzips the file to the temp folder and validates it
' with IsDatabaseValid. It then opens one transaction on the local connection and works through
' the accountant's synchronization log in phases: log cleanup, system settings, account
' renumbering, setup tables, transactions, and a full AgriStability reload. Before each read or
' write, SetDb switches the shared current connection in glbConnections between the registered
' ACCOUNTANT connection and MAIN, so the order of calls matters. Setup handlers record
' accountant-to-local ID remappings in the mdic dictionaries, and later handlers use them for
' foreign keys, while progress goes out through the tick events, a text trace to Sync.log and the
' Log list.
Option Strict Off
Option Explicit On

Imports System.IO
Imports C1.C1Zip

''' <summary>
''' One instance holds the state of a Sync run. The ID maps and the completed log are rebuilt at the
''' start of each Sync, while the mstrLog text and the record counters are only ever appended to and
''' nothing in this class resets them.
''' </summary>
Friend Class mgrGXSync

#Region " PRIVATE DECLARATIONS "

    ''' <summary>
    ''' Raised once from Sync's Finally block with "END" and -1, whether the run succeeded or failed
    ''' inside the transaction.
    ''' </summary>
    Public Delegate Sub SetTickEventHandler(ByVal strMsg As String, ByVal intPosition As Integer)
    Public Event SetTick As SetTickEventHandler

    ''' <summary>
    ''' Raised once per phase of Sync, each time with a phase label such as "ACCOUNTS".
    ''' </summary>
    Public Delegate Sub OneTickEventHandler(ByVal strMsg As String)
    Public Event OneTick As OneTickEventHandler

    ''' <summary>
    ''' Raised once when the transaction opens, with "START" and 8, which matches the eight OneTick
    ''' phases a full run raises: connecting, log, settings, accounts, setup, records, AgriStability
    ''' and cleanup.
    ''' </summary>
    Public Delegate Sub StartTickEventHandler(ByVal strMsg As String, ByVal intPositions As Integer)
    Public Event StartTick As StartTickEventHandler

    ''' <summary>
    ''' Chooses which connection SetDb makes current: Local maps to the "MAIN" connection and
    ''' Accountant to the one registered under mcstrAccountant.
    ''' </summary>
    Private Enum menmDb
        Local
        Accountant
    End Enum

    ''' <summary>
    ''' Text trace of the run with one comma-separated line per step, written to Sync.log by
    ''' LogUpdate. The first field of each line is the phase number written by the LogWrite*
    ''' helpers.
    ''' </summary>
    Private mstrLog As String = String.Empty
    ''' <summary>
    ''' Counters raised by the two-argument LogWrite when a line contains a succeeded insert, update
    ''' or delete marker.
    ''' </summary>
    Private mintRecordsAdded As Integer = 0
    Private mintRecordsUpdated As Integer = 0
    Private mintRecordsDeleted As Integer = 0

    ''' <summary>
    ''' Connection to the extracted accountant file. It is Nothing after ConnectDb fails or after
    ''' DisconnectDb runs.
    ''' </summary>
    Private mobjAConnect As clsDbHelper
    ''' <summary>
    ''' Path of the extracted accountant file in the temp folder. UnZipToTemp fills it through its
    ''' ByRef argument at the start of Sync.
    ''' </summary>
    Private mstrAFileName As String

    ''' <summary>
    ''' Maps an accountant CCA schedule ID to the ID of the local schedule with the same class
    ''' number. SyncCCASchedule fills it, and the capital asset and schedule year inserts read it.
    ''' </summary>
    Private mdicCCAIDChanges As Dictionary(Of String, String)
    ''' <summary>
    ''' Maps accountant T1163 code IDs to the IDs of local codes with the same Code. SyncAccounts
    ''' uses it to repoint an inserted account's code reference. The T2042 map below works the same
    ''' way.
    ''' </summary>
    Private mdicT1163IDChanges As Dictionary(Of String, String)
    Private mdicT2042IDChanges As Dictionary(Of String, String)
    ''' <summary>
    ''' Maps accountant commodity IDs to the IDs of matching local commodities. SyncAgriStability
    ''' and transaction inserts use it to repoint rows that refer to a commodity.
    ''' </summary>
    Private mdicAgriStabilityCommoditiesIDChanges As Dictionary(Of String, String)
    ''' <summary>
    ''' Final per-record report exposed through Log. Sync sets it to Nothing before doing anything
    ''' else and rebuilds it only after a successful commit, so it stays Nothing when Sync returns
    ''' False.
    ''' </summary>
    Private mlstLogComplete As New List(Of clsGXSynchronizationLog)

    ''' <summary>
    ''' Key under which the accountant connection is registered in glbConnections and made current
    ''' by SetDb.
    ''' </summary>
    Private Const mcstrAccountant As String = "ACCOUNTANT"
    Private Const mcstrSyncLogFile As String = "Sync.log"

#End Region

#Region " Public Members "

    ''' <summary>
    ''' Opens the accountant file, reads its system settings and checks them against the local
    ''' settings. The file must be an accountant copy, carry the same AccountantCopyID as the local
    ''' database, and have a VersionNumber no higher than 202603. An older version is converted in
    ''' place before True is returned. On every outcome, Finally makes MAIN current and closes the
    ''' accountant connection, so Sync has to connect again afterwards.
    ''' </summary>
    Friend Function IsDatabaseValid() As Boolean
        Try
            If ConnectDb() = False Then Return False
            ' Switch to the accountant connection only for the settings read, then straight back,
            ' so the Settings comparison below reads the local values with MAIN current.
            SetDb(menmDb.Accountant)
            Dim objSystemSettings As clsGXSystemSettings = mgrGXSystemSettings.GetRecordNoCache()
            SetDb(menmDb.Local)
            If objSystemSettings.IsAccountantCopy = False Then
                SetError(1092675363, "", "", "")
                Return False
            End If
            ' The accountant copy must come from this local database. Any difference between the
            ' two stored IDs stops the sync.
            If objSystemSettings.AccountantCopyID <> mgrGXSystemSettings.Settings.AccountantCopyID Then
                SetError(1533216016, "", "", "")
                Return False
            End If
            ' Worked cases: a file at 202604 is rejected, and both versions are passed to the
            ' message. A file at 202601 goes on to the conversion below. A file at exactly 202603
            ' needs no change.
            If objSystemSettings.VersionNumber > 202603 Then
                SetError(137926151, objSystemSettings.VersionNumber.ToString, (202603).ToString, "")
                Return False
            End If

            If objSystemSettings.VersionNumber < 202603 Then
                ' ConvertDatabase runs while the accountant connection is current, so the
                ' conversion applies to the extracted temp file and not to the local database.
                SetDb(menmDb.Accountant)
                utlConvert.ConvertDatabase(True)
            End If
            Return True
        Catch ex As Exception
            ' Unexpected failures, including any from the conversion, are reported with a fixed
            ' message code rather than the exception text.
            SetError(-231355851, "", "", "")
            Return False
        Finally
            ' Runs on every path, including the early returns, and leaves MAIN current with the
            ' accountant connection released.
            SetDb(menmDb.Local)
            DisconnectDb()
        End Try
    End Function

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Creates a new helper for mstrAFileName and registers it under ACCOUNTANT so SetDb can make
    ''' it current. If the open fails or throws, the field goes back to Nothing and False is
    ''' returned. An error is recorded only in the exception case.
    ''' </summary>
    Private Function ConnectDb() As Boolean

        Try
            mobjAConnect = New clsDbHelper
            If mobjAConnect.OpenConnection(mstrAFileName) = False Then
                mobjAConnect = Nothing
                Return False
            End If
            glbConnections.AddConnection(mcstrAccountant, mobjAConnect)
        Catch ex As Exception
            mobjAConnect = Nothing
            SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Unregisters the accountant connection before closing it. It can be called when ConnectDb
    ''' never succeeded, because the close is skipped when the field is Nothing.
    ''' </summary>
    Private Sub DisconnectDb()
        glbConnections.RemoveConnection(mcstrAccountant)
        If mobjAConnect IsNot Nothing Then
            mobjAConnect.CloseConnection()
        End If
        mobjAConnect = Nothing
    End Sub

    ''' <summary>
    ''' Provider and manager calls in this class act on the connection made current here. Each
    ''' handler switches to Accountant to read and back to Local before it validates or writes.
    ''' </summary>
    Private Sub SetDb(ByVal intDb As menmDb)

        If intDb = menmDb.Accountant Then
            glbConnections.SetCurrentConnection(mcstrAccountant)
        Else
            glbConnections.SetCurrentConnection("MAIN")
        End If

    End Sub

    ''' <summary>
    ''' Extracts the first entry of a transfer zip into the system temp folder and returns its path
    ''' through strTempFileName. The file must exist, be a zip, and have a first entry whose name
    ''' ends in .agacc; otherwise an error naming the .agextransfer type is recorded and False
    ''' returned. Only the entry's bare file name is used, and the resulting path must resolve
    ''' inside the temp folder before anything is written. Any exception gives False.
    ''' </summary>
    Public Shared Function UnZipToTemp(ByVal strZipFileName As String, ByRef strTempFileName As String) As Boolean

        Try
            If File.Exists(strZipFileName) = False Then
                SetError(-1229946923, ".agextransfer", "", "")
                Return False
            End If

            If C1ZipFile.IsZipFile(strZipFileName) = False Then
                SetError(269690064, ".agextransfer", "", "")
                Return False
            End If

            Dim objZip As C1ZipFile

            objZip = New C1ZipFile
            objZip.Open(strZipFileName)

            ' Only entry 0 is checked and extracted; any other entries in the archive are ignored.
            ' An empty archive fails here, before Entries(0) is read.
            If objZip.Entries.Count = 0 OrElse objZip.Entries(0).FileName.EndsWith(".agacc") = False Then
                SetError(269690064, ".agextransfer", "", "")
                Return False
            End If

            ' GetFileName drops any folder part stored in the entry name, so an entry stored as
            ' sub\data.agacc is written as data.agacc directly in the temp folder.
            Dim strEntryFileName As String = System.IO.Path.GetFileName(objZip.Entries(0).FileName)
            Dim strTempFolder As String = System.IO.Path.GetFullPath(System.IO.Path.GetTempPath)

            strTempFileName = utlCmn.ChangeDirectory(strEntryFileName, System.IO.Path.GetTempPath)

            ' The target is resolved with GetFullPath and compared, ignoring case, against the
            ' full temp path. A path outside that folder is refused with the same error as a
            ' malformed archive.
            If System.IO.Path.GetFullPath(strTempFileName).StartsWith(strTempFolder, StringComparison.OrdinalIgnoreCase) = False Then
                SetError(269690064, ".agextransfer", "", "")
                Return False
            End If

            ' The caller already holds strTempFileName at this point, because the ByRef argument
            ' was set before the path check and the extraction.
            objZip.Entries.Extract(0, strTempFileName)
        Catch ex As Exception
            SetError(-231355851, "", "", "")
            Return False
        End Try

        Return True

    End Function

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Runs a full synchronization from an accountant transfer file and returns True only if every
    ''' phase succeeds and the local transaction commits. Validation runs before the transaction
    ''' opens. All local writes happen inside one transaction, and any handler that returns False
    ''' leaves it uncommitted when the Using block ends. Finally always writes Sync.log, restores
    ''' MAIN, drops the accountant connection and raises SetTick. Only a successful run reaches the
    ''' broadcast and builds the report read through Log.
    ''' </summary>
    Friend Function Sync(ByVal strAZipFileName As String) As Boolean

        ' Working list of the log entries that survive de-duplication and delete filtering. After
        ' the commit it is also the source of the final report.
        Dim lstLogAll As New List(Of clsGXSynchronizationLog)
        Dim lstAccounts As New List(Of clsGXAccounts)
        ' Both dictionaries are keyed by RowID. The first records rows already taken as an insert
        ' or update, and the second records rows deleted anywhere in the accountant log.
        Dim dicInsertRowIDs As New Dictionary(Of String, String)
        Dim dicDeleteRowIDs As New Dictionary(Of String, String)
        ' Set when the log touches table IDs 79, 80, 82 or 91. Those entries are not synced one by
        ' one; instead they trigger the full AgriStability reload and an extra report line.
        Dim blnMIAdjustmentsExist As Boolean = False
        ' Filled by SyncSystemSettings when the accountant notes differ from the local ones, and
        ' used to add a report line after the commit.
        Dim blnAccountantNotesExist As Boolean

        ' The ID maps are rebuilt on every run, so remappings from an earlier Sync on the same
        ' instance cannot carry over into this one.
        mdicCCAIDChanges = New Dictionary(Of String, String)
        mdicT1163IDChanges = New Dictionary(Of String, String)
        mdicT2042IDChanges = New Dictionary(Of String, String)
        mdicAgriStabilityCommoditiesIDChanges = New Dictionary(Of String, String)

        mlstLogComplete = Nothing

        ' connect and copy all tables from accountant to local

        If UnZipToTemp(strAZipFileName, mstrAFileName) = False Then Return False

        ' Both checks run before the Try, so a bad archive or a mismatched copy returns False
        ' without touching local data and without running the Finally cleanup. IsDatabaseValid
        ' also leaves the accountant connection closed.
        If IsDatabaseValid() = False Then Return False

        Try
            ' The transaction is created on the current connection, which IsDatabaseValid left as
            ' MAIN, so it covers only the local database. Reads from the accountant file happen
            ' outside it.
            Using objTransaction = glbConnections.Connection.CreateTransaction

                ' The header records both file paths and a timestamp. Errors from any earlier run
                ' are cleared, so the final report carries only this run's messages.
                LogWriteHeader(glbConnections.Connection.FileName, mstrAFileName)
                glbErrorLog.ClearErrors()

                RaiseEvent StartTick("START", 8)

                '-----------------------
                ' CONNECT TO ACCOUNTANT
                '-----------------------

                RaiseEvent OneTick("CONNECTING")

                ' Reconnect, because IsDatabaseValid closed its connection. Returning here skips
                ' Commit but still runs Finally.
                If ConnectDb() = False Then Return False

                '-----------------------
                ' BUILD THE SYNC LOG
                '-----------------------

                RaiseEvent OneTick("PROCESSING LOG")

                SetDb(menmDb.Accountant)

                ' The full accountant log is read once. The two passes below reduce it to at most
                ' one entry per row that still exists at the end.
                Dim lstLogAll1 As List(Of clsGXSynchronizationLog) = prvGXSynchronizationLog.GetListAll()

                LogWriteClean()

                ' First pass: keep the first insert or update seen for each RowID, and every
                ' delete. For example, the entries insert R1, update R1, update R1 keep only the
                ' insert and write two 'reduntant' lines to the trace. Entries for the adjustment
                ' tables are dropped here and only set blnMIAdjustmentsExist.
                For Each objLog As clsGXSynchronizationLog In lstLogAll1

                    Select Case objLog.DBTableID

                        Case 79, 80, 82, 91
                            blnMIAdjustmentsExist = True

                        Case Else

                            Select Case objLog.TransactionType

                                Case mgrGXStatic.genmSyncTransactionType.Insert, mgrGXStatic.genmSyncTransactionType.Update
                                    If dicInsertRowIDs.ContainsKey(objLog.RowID) = False Then
                                        ' only the first insert/update matters
                                        lstLogAll.Add(objLog)
                                        dicInsertRowIDs.Add(objLog.RowID, objLog.RowID)

                                    Else
                                        ' ignore subsequent updates
                                        LogWrite("1," & objLog.SequenceID & ",reduntant," & objLog.ToString)
                                    End If

                                Case mgrGXStatic.genmSyncTransactionType.Delete
                                    lstLogAll.Add(objLog)
                                    dicDeleteRowIDs.Add(objLog.RowID, objLog.RowID)

                            End Select
                    End Select

                Next

                ' Second pass: an insert or update is dropped if its RowID was deleted anywhere in
                ' the log. For example, insert R2 followed by delete R2 leaves nothing. Delete
                ' entries are not carried over either, so from here on lstLogAll holds only
                ' inserts and updates.
                lstLogAll1 = lstLogAll
                lstLogAll = New List(Of clsGXSynchronizationLog)

                ' get rid of inserts that were deleted
                For Each objLog As clsGXSynchronizationLog In lstLogAll1
                    Select Case objLog.TransactionType
                        Case mgrGXStatic.genmSyncTransactionType.Insert, mgrGXStatic.genmSyncTransactionType.Update
                            If dicDeleteRowIDs.ContainsKey(objLog.RowID) = True Then
                                LogWrite("1," & objLog.SequenceID & ",insert/update was deleted," & objLog.ToString)
                            Else
                                lstLogAll.Add(objLog)
                            End If
                    End Select
                Next


                '-----------------------
                ' SYNC LOCAL SYSTEM SETTINGS
                '-----------------------
                RaiseEvent OneTick("SYSTEMSETTINGS")

                ' System settings are synced before any record, because they do not depend on the
                ' log. A failed validation stops the whole run.
                LogWriteSystemSettings()
                If SyncSystemSettings(blnAccountantNotesExist) = False Then Return False


                '-----------------------
                ' SYNC LOCAL ACCOUNTS
                '-----------------------
                RaiseEvent OneTick("ACCOUNTS")

                LogWriteAccounts()

                ' inserts

                ClearError()
                ' ProcessAccounts only prepares the inserted accounts by renumbering them and
                ' possibly prompting the user. SyncAccounts writes the rows later, in the setup
                ' loop. Cancelling the prompt stops the sync.
                If ProcessAccounts(lstLogAll, lstAccounts) = False Then Return False

                SetDb(menmDb.Local)

                '-----------------------
                ' SYNC LOCAL SETUP/CONFIG TABLES
                '-----------------------
                RaiseEvent OneTick("SETUP")

                LogWriteSetup()

                ' inserts
                For Each objLog In lstLogAll
                    ' The error state is cleared for each entry, so the failed/succeeded test
                    ' below reflects only this record's handler.
                    ClearError()

                    ' Each entry starts as Skipped. A handler changes the result only when it
                    ' writes a row or finds a local deletion, so rows it ignores, and tables with
                    ' no case here, are not traced.
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Skipped
                    Select Case objLog.DBTableID

                        ' Handlers run in log order, so an ID remap recorded by one handler is
                        ' only seen by entries processed after it.
                        Case mgrDbCommon.genmTable.Accounts
                            If SyncAccounts(objLog, lstAccounts) = False Then Return False

                        Case mgrDbCommon.genmTable.AgriStabilityCommodities
                            If SyncAgriStabilityCommodities(objLog) = False Then Return False

                        Case mgrDbCommon.genmTable.CapitalAssets
                            If SyncCapitalAssets(objLog) = False Then Return False

                        Case mgrDbCommon.genmTable.CCASchedule
                            If SyncCCASchedule(objLog) = False Then Return False

                        Case mgrDbCommon.genmTable.CCAScheduleYears
                            If SyncCCAScheduleYears(objLog) = False Then Return False

                        Case mgrDbCommon.genmTable.Contacts
                            If SyncContacts(objLog) = False Then Return False

                        Case mgrDbCommon.genmTable.MemorizedTransactions
                            If SyncMemorizedTransactions(objLog) = False Then Return False

                        Case mgrDbCommon.genmTable.OptionalMandatoryInventoryAdjustments
                            If SyncOptionalMandatoryInventoryAdjustments(objLog) = False Then Return False

                        Case mgrDbCommon.genmTable.T1163Codes
                            If SyncT1163Codes(objLog) = False Then Return False

                        Case mgrDbCommon.genmTable.T2042Codes
                            If SyncT2042Codes(objLog) = False Then Return False

                    End Select

                    ' Trace line fields: phase 3, sequence ID, result, succeeded or failed, the
                    ' entry text, and on failure the first line of the error message. A handler
                    ' that returns False ends the run first, so "failed" appears only when a
                    ' handler returned True but left error text behind.
                    If objLog.SyncResult <> mgrGXStatic.genmSyncResult.Skipped Then
                        If ErrorMessageToFirstCrlf <> String.Empty Then
                            LogWrite(objLog, "3," & objLog.SequenceID & "," & objLog.SyncResult.ToString & ",failed," & objLog.ToString & "," & ErrorMessageToFirstCrlf)
                        Else
                            LogWrite(objLog, "3," & objLog.SequenceID & "," & objLog.SyncResult.ToString & ",succeeded," & objLog.ToString)
                        End If
                    End If

                Next

                '-----------------------
                ' SYNC THE REST OF THE LOCAL RECORDS
                '-----------------------
                RaiseEvent OneTick("RECORDS")

                LogWriteRecords()

                ' Transactions run in a separate pass after all setup rows, so the accounts, codes
                ' and commodity remaps they refer to already exist locally.
                For Each objLog In lstLogAll
                    ClearError()
                    If objLog.TransactionType <> mgrGXStatic.genmSyncTransactionType.Delete Then
                        Select Case objLog.DBTableID

                            Case mgrDbCommon.genmTable.Transactions
                                If SyncTransactions(objLog) = False Then Return False

                        End Select

                        ' Only transaction entries whose result is not Skipped are traced, with 4
                        ' as the phase field.
                        If objLog.DBTableID = mgrDbCommon.genmTable.Transactions AndAlso objLog.SyncResult <> mgrGXStatic.genmSyncResult.Skipped Then
                            If ErrorMessageToFirstCrlf <> String.Empty Then
                                LogWrite(objLog, "4," & objLog.SequenceID & "," & objLog.SyncResult.ToString & ",failed," & objLog.ToString & "," & ErrorMessageToFirstCrlf)
                            Else
                                LogWrite(objLog, "4," & objLog.SequenceID & "," & objLog.SyncResult.ToString & ",succeeded," & objLog.ToString)
                            End If
                        End If
                    End If
                Next

                '-----------------------
                ' SYNC THE AGRISTABILITY DATA
                '-----------------------
                RaiseEvent OneTick("AGRISTABILITY")

                LogWriteAgriStability()

                ' AndAlso means SyncAgriStability, with its delete-and-reload, runs only when the
                ' log contained an adjustment-table entry.
                If blnMIAdjustmentsExist AndAlso SyncAgriStability() = False Then Return False

                '-----------------------
                ' MISC CLEANUP
                '-----------------------
                RaiseEvent OneTick("CLEANING UP")

                LogWriteFooter()

                ' Commit is issued with MAIN current, the connection the transaction was opened
                ' on.
                SetDb(menmDb.Local)

                ' Reaching Commit is the only way the local changes are kept. Every earlier Return
                ' False leaves the transaction uncommitted when the Using block disposes it.
                objTransaction.Commit()
            End Using

        Catch ex As Exception
            ' An exception from any phase is recorded and becomes False. Finally still runs before
            ' the method returns.
            SetError(ex, -1, "", "", "")
            Return False
        Finally

            ' The trace is written even when the sync failed, so Sync.log shows how far the run
            ' got. LogUpdate swallows any write failure.
            LogUpdate()

            SetDb(menmDb.Local)
            DisconnectDb()

            RaiseEvent SetTick("END", -1)
            ' Runs on every path through the Try, after the accountant connection has been closed.
            prvGXSystemSettings.ResetRecord()
        End Try

        ' transaction has committed, so notify everyone we have made changes
        Call mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)

        ' Build the final sync log that the form will use
        mlstLogComplete = New List(Of clsGXSynchronizationLog)
        ' Report rows are entries whose result is not Skipped and whose ObjectString is not empty.
        ' Handlers that never set ObjectString, such as the CCA schedule years handler, do not
        ' appear even when they wrote data.
        For Each objSyncLog As clsGXSynchronizationLog In lstLogAll
            If objSyncLog.SyncResult = mgrGXStatic.genmSyncResult.Skipped = False And objSyncLog.ObjectString <> String.Empty Then
                ' You want to add any record that has an object description
                ' the system attempts to sync the records without an object
                ' description and skips them

                mlstLogComplete.Add(objSyncLog) 'Add as a separate value to keep the collection of errors.

                ' Errors that handlers logged against this RowID, such as the reversal warnings
                ' from SyncTransactions, are added to the entry's message, one per line.
                If glbErrorLog.ErrorList.ContainsKey(objSyncLog.RowID) Then
                    ' Also get any errors that occured when syncing
                    For Each strError As String In glbErrorLog.ErrorList(objSyncLog.RowID).ErrorMessages
                        If objSyncLog.ErrorMessage <> String.Empty Then objSyncLog.ErrorMessage += vbNewLine
                        objSyncLog.ErrorMessage += strError
                    Next
                End If
            End If
        Next
        '--------------------------------------------------------------------------------------------------
        ' Add the report lines for the adjustments and the accountant notes
        If blnMIAdjustmentsExist Then

            ' A report-only entry whose text is looked up through utlMsg. It is added after the
            ' per-record rows and has no record of its own.
            Dim objMIAdjustmentsExist As New clsGXSynchronizationLog(79, 2)
            objMIAdjustmentsExist.ReportLine = utlMsg.GetString(1287132045, "", "", "")
            mlstLogComplete.Add(objMIAdjustmentsExist)
        End If

        If blnAccountantNotesExist Then

            ' A second report-only entry, added when the accountant notes changed.
            Dim objAccountantNotesExist As New clsGXSynchronizationLog(64, 2)
            objAccountantNotesExist.ReportLine = utlMsg.GetString(-539650444, "", "", "")
            mlstLogComplete.Add(objAccountantNotesExist)
        End If

        '--------------------------------------------------------------------------------------------------
        Return True

    End Function

    ''' <summary>
    ''' Prepares every account inserted on the accountant copy so its number does not clash locally,
    ''' and appends each adjusted object to lstAccounts for SyncAccounts to write later. Each
    ''' account is read from the accountant file. If its parent was inserted earlier in the same
    ''' batch and the parent's base differs, the child's number is rebuilt on the parent's base.
    ''' While the number is still taken, a sub account moves to the next free sub and a parent or
    ''' dynamic account prompts the user; only a cancelled prompt returns False.
    ''' </summary>
    Private Function ProcessAccounts(ByVal lstLog As List(Of clsGXSynchronizationLog), ByVal lstAccounts As List(Of clsGXAccounts)) As Boolean

        ' The accountant can change a uate's chart of accounts. We need to make sure the accounts we insert
        '   do not exist on the user's copy or if they do, then we need to change the account number to a temporary one
        '   (to be determined by the end user)

        Dim dic As New Dictionary(Of String, clsGXAccounts)
        Dim objAccount As clsGXAccounts = Nothing

        For Each obj As clsGXSynchronizationLog In lstLog

            If obj.DBTableID = mgrDbCommon.genmTable.Accounts AndAlso obj.TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then

                SetDb(menmDb.Accountant)
                objAccount = prvGXAccounts.GetByRowID(obj.RowID)
                dic.Add(objAccount.AccountID, objAccount)

                SetDb(menmDb.Local)
                ' Parents are found only among accounts already handled in this loop. For example,
                ' a child whose sub is 7, under a parent whose base is 52, becomes 52 * 100 + 7 =
                ' 5207.
                If objAccount.ParentAccountID <> String.Empty AndAlso dic.ContainsKey(objAccount.ParentAccountID) = True Then
                    Dim objParentAccount As clsGXAccounts = dic(objAccount.ParentAccountID)
                    If objParentAccount.AccountNumberBase <> objAccount.AccountNumberBase Then
                        ' base account number changed, so we need to adjust this account's base
                        ' if the sub changed, it will be overwritten later
                        objAccount.AccountNumber = objParentAccount.AccountNumberBase * 100 + objAccount.AccountNumberSub
                    End If
                End If

                ' -1 means no next free sub has been fetched yet for this account.
                Dim intSub As Integer = -1
                ' The number is checked against the local accounts and against the accounts
                ' already accepted in this batch, and checked again after every change below.
                Do While IsAccountNumberUsed(objAccount, lstAccounts) = True

                    If objAccount.ClassCode = "S" Then
                        If intSub = -1 Then
                            ' On the first clash the next free sub for the base is fetched; later
                            ' clashes step up by one. For example, base 52 with next sub 3 tries
                            ' 5203, then 5204, until neither the local database nor the batch uses
                            ' it.
                            intSub = mgrGXAccounts.GetNextSubForBase(objAccount.AccountNumberBase)
                            ' A zero from GetNextSubForBase is treated as no free sub. The account
                            ' becomes a dynamic account with no parent, and on the next pass it
                            ' goes to the user prompt if its number is still taken.
                            If intSub = 0 Then
                                ' turn into a dynamic account
                                objAccount.ClassCode = "D"
                                objAccount.ParentAccountID = String.Empty
                                Continue Do
                            End If
                        Else
                            intSub += 1
                        End If

                        objAccount.AccountNumber = objAccount.AccountNumberBase * 100 + intSub
                    End If

                    ' Parent and dynamic accounts are not renumbered automatically. A sub account
                    ' never reaches this prompt, because its class is still S after the
                    ' renumbering above.
                    If objAccount.ClassCode = "P" Or objAccount.ClassCode = "D" Then

                        Dim frmAccountNumber As New frmGXAccountNumber()
                        ' Cancelling stops the whole sync: the caller returns False and nothing is
                        ' committed.
                        If frmAccountNumber.ShowDialog(objAccount, lstAccounts) <> DialogResult.OK Then
                            Return False
                        End If

                        ' a new account number was specified
                        objAccount.AccountNumber = frmAccountNumber.AccountNumber

                    End If

                Loop

                ' Added here so later accounts in this batch are checked against this final
                ' number.
                lstAccounts.Add(objAccount)
            End If
        Next

        ' insert all the new accounts
        SetDb(menmDb.Local)

        Return True

    End Function

    ''' <summary>
    ''' True when the number already exists in the current database, which ProcessAccounts has set
    ''' to local, or is held by an account earlier in the pending batch.
    ''' </summary>
    Private Function IsAccountNumberUsed(ByVal objAccount As clsGXAccounts, ByVal lstAccounts As List(Of clsGXAccounts)) As Boolean

        ' account number is already used

        If prvGXAccounts.GetByAccountNumber(objAccount.AccountNumber) Is Nothing = False Then
            ' account number already used on the user's system
            Return True
        End If

        For Each objCheck As clsGXAccounts In lstAccounts
            If objAccount.AccountNumber = objCheck.AccountNumber Then
                Return True
            End If
        Next

        ' OK
        Return False

    End Function

    ''' <summary>
    ''' Writes a prepared account from lst, found by RowID. Only inserts are handled, so an update
    ''' entry for an account returns True and stays Skipped, and an insert with no prepared account
    ''' is ignored. Before validation, the account's T1163 and T2042 code IDs are swapped for local
    ''' IDs when those codes were matched earlier in this loop. A failed validation stops the sync.
    ''' </summary>
    Private Function SyncAccounts(ByRef objLog As clsGXSynchronizationLog, ByVal lst As List(Of clsGXAccounts)) As Boolean
        ' only inserts for initial synchronization

        Dim objAccount As clsGXAccounts = Nothing

        Select Case objLog.TransactionType
            Case mgrGXStatic.genmSyncTransactionType.Insert
                For Each mobj As clsGXAccounts In lst
                    If mobj.RowID = objLog.RowID Then
                        objAccount = mobj
                        Exit For
                    End If
                Next

                If objAccount Is Nothing Then
                    ' not found on accountant copy (being inserted), or failed foreign key check
                    ' then ignore
                    Return True
                End If

                SetDb(menmDb.Local)

                ' handle foreign keys
                If mdicT1163IDChanges.ContainsKey(objAccount.T1163CodeID) Then
                    objAccount.T1163CodeID = mdicT1163IDChanges(objAccount.T1163CodeID)
                End If
                If mdicT2042IDChanges.ContainsKey(objAccount.T2042CodeID) Then
                    objAccount.T2042CodeID = mdicT2042IDChanges(objAccount.T2042CodeID)
                End If

                If objAccount.IsValidForInsert(Nothing) Then
                    Call prvGXAccounts.Insert(objAccount)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                Else
                    Return False
                End If

                ' Setting this text is what lets the entry appear in the final report.
                objLog.ObjectString = objAccount.AccountString
        End Select

        Return True

    End Function

    ''' <summary>
    ''' Brings an AgriStability commodity across. On insert, a local commodity with the same type,
    ''' description and code is treated as the same record: its local ID and RowID are taken over,
    ''' the ID pair is stored for later foreign keys, and the row is updated rather than inserted.
    ''' On update, the row is written only if the same RowID still exists locally; otherwise the
    ''' entry is marked WasDeletedOnClient and skipped without an error.
    ''' </summary>
    Private Function SyncAgriStabilityCommodities(ByRef objLog As clsGXSynchronizationLog) As Boolean

        Dim objAgriStabilityCommodity As clsGXAgriStabilityCommodities
        Dim objLocalAgriStabilityCommodity As clsGXAgriStabilityCommodities = Nothing

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                ' Perform unique object test

                SetDb(menmDb.Accountant)
                objAgriStabilityCommodity = prvGXAgriStabilityCommodities.GetByRowID(objLog.RowID)
                ' A missing accountant row means the row was removed after this log entry. There
                ' is nothing to do, and the result stays Skipped.
                If objAgriStabilityCommodity Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                objLocalAgriStabilityCommodity = prvGXAgriStabilityCommodities.GetByTypeDescriptionAndCode(objAgriStabilityCommodity.CommodityType, objAgriStabilityCommodity.Description, objAgriStabilityCommodity.AgriStabilityCode)
                If objLocalAgriStabilityCommodity Is Nothing = False Then
                    ' then update the RowID

                    If mdicAgriStabilityCommoditiesIDChanges.ContainsKey(objAgriStabilityCommodity.AgriStabilityCommodityID) = False Then
                        ' Only the first mapping for an accountant ID is kept.
                        mdicAgriStabilityCommoditiesIDChanges.Add(objAgriStabilityCommodity.AgriStabilityCommodityID, objLocalAgriStabilityCommodity.AgriStabilityCommodityID)
                    End If

                    ' Taking over the local keys makes the Update below overwrite the existing
                    ' local row instead of creating a second row with the accountant's keys.
                    objAgriStabilityCommodity.RowID = objLocalAgriStabilityCommodity.RowID
                    objAgriStabilityCommodity.AgriStabilityCommodityID = objLocalAgriStabilityCommodity.AgriStabilityCommodityID
                End If

                If objLocalAgriStabilityCommodity Is Nothing = False Then
                    ' exists, updating
                    If objAgriStabilityCommodity.IsValidForUpdate = True Then
                        prvGXAgriStabilityCommodities.Update(objAgriStabilityCommodity)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                    Else
                        Return False
                    End If
                Else
                    ' insert
                    If objAgriStabilityCommodity.IsValidForInsert Then
                        prvGXAgriStabilityCommodities.Insert(objAgriStabilityCommodity)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                    Else
                        Return False
                    End If
                End If

                objLog.ObjectString = objAgriStabilityCommodity.Description

            Case mgrGXStatic.genmSyncTransactionType.Update
                SetDb(menmDb.Accountant)
                objAgriStabilityCommodity = prvGXAgriStabilityCommodities.GetByRowID(objLog.RowID)
                If objAgriStabilityCommodity Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                objLocalAgriStabilityCommodity = prvGXAgriStabilityCommodities.GetByRowID(objLog.RowID)
                If objLocalAgriStabilityCommodity Is Nothing Then
                    ' was local deleted? Skip
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.WasDeletedOnClient
                    Return True
                End If

                ' update
                If objAgriStabilityCommodity.IsValidForUpdate = True Then
                    prvGXAgriStabilityCommodities.Update(objAgriStabilityCommodity)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                Else
                    Return False
                End If

                objLog.ObjectString = objAgriStabilityCommodity.Description

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Handles only contact inserts; update entries for contacts fall through and stay Skipped.
    ''' Name clashes are settled by appending a counter to the company name when one is set, and
    ''' otherwise to the last name.
    ''' </summary>
    Private Function SyncContacts(ByRef objLog As clsGXSynchronizationLog) As Boolean

        Dim objContact As clsGXContacts

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                SetDb(menmDb.Accountant)
                objContact = prvGXContacts.GetByRowID(objLog.RowID)
                If objContact Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                Dim intCtr As Integer = 0
                Dim strName As String

                If objContact.CompanyName <> String.Empty Then
                    strName = objContact.CompanyName
                Else
                    strName = objContact.LastName
                End If

                ' Two specific validation error codes are treated as name clashes and retried with
                ' a new suffix; any other validation error stops the sync. For example, a clash on
                ' 'Smith' retries as 'Smith (1)', then 'Smith (2)'. Each suffix is added to the
                ' original name, not to the previous attempt.
                Do While objContact.IsValidForInsertUpdateGen() = False

                    ' handle duplicate names for contacts by adding a number in brackets
                    If ErrorCode <> 591887139 And ErrorCode <> 1120009984 Then
                        Return False
                    End If

                    intCtr += 1
                    If objContact.CompanyName <> String.Empty Then
                        objContact.CompanyName = strName & " (" & intCtr & ")"
                        ' The cheque display name is rebuilt from the renamed fields so it carries
                        ' the same suffix. For a person it is the first name, a space, then the
                        ' suffixed last name.
                        objContact.ChequeDisplayName = objContact.CompanyName
                    Else
                        objContact.LastName = strName & " (" & intCtr & ")"
                        objContact.ChequeDisplayName = objContact.FirstName & " " & objContact.LastName
                    End If
                Loop

                ' insert
                If objContact.IsValidForInsert Then
                    prvGXContacts.Insert(objContact)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                Else
                    Return False
                End If

                objLog.ObjectString = objContact.ListName

        End Select
        Return True

    End Function

    ''' <summary>
    ''' Brings a CCA schedule across. On insert, an existing local schedule with the same class
    ''' number is reused and updated in place, and the ID pair goes into mdicCCAIDChanges for
    ''' capital assets and schedule years. Class 10.1 is never looked up, so it is always inserted
    ''' as a new schedule. The flag passed to the validators says whether the class is 10.1. On
    ''' update, a schedule deleted locally is marked WasDeletedOnClient and skipped.
    ''' </summary>
    Private Function SyncCCASchedule(ByRef objLog As clsGXSynchronizationLog) As Boolean

        Dim objClsSchedule As clsGXCCASchedule
        Dim objClsScheduleLocal As clsGXCCASchedule = Nothing

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                SetDb(menmDb.Accountant)
                objClsSchedule = prvGXCCASchedule.GetByRowID(objLog.RowID)
                If objClsSchedule Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)

                ' For 10.1, objClsScheduleLocal stays Nothing, which sends it down the insert
                ' branch below.
                If objClsSchedule.ClassNumber <> "10.1" Then
                    ' handle the special case of Schedule 10.1 being permanently unique
                    objClsScheduleLocal = prvGXCCASchedule.GetByClassNumber(objClsSchedule.ClassNumber)
                End If

                ' there is a CCA Schedule with this class number?
                If objClsScheduleLocal Is Nothing = False Then
                    ' then update the CCAID
                    If mdicCCAIDChanges.ContainsKey(objClsSchedule.CCAScheduleID) = False Then
                        mdicCCAIDChanges.Add(objClsSchedule.CCAScheduleID, objClsScheduleLocal.CCAScheduleID)
                    End If

                    objClsSchedule.RowID = objClsScheduleLocal.RowID
                    objClsSchedule.CCAScheduleID = objClsScheduleLocal.CCAScheduleID

                End If

                If objClsScheduleLocal Is Nothing = False Then
                    ' exists, updating
                    If objClsSchedule.IsValidForUpdate(objClsSchedule.ClassNumber = "10.1") = True Then
                        prvGXCCASchedule.Update(objClsSchedule)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                    Else
                        Return False
                    End If
                Else
                    ' insert
                    If objClsSchedule.IsValidForInsert(objClsSchedule.ClassNumber = "10.1") Then
                        prvGXCCASchedule.Insert(objClsSchedule)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                    Else
                        Return False
                    End If
                End If

                objLog.ObjectString = objClsSchedule.ClassNumber

            Case mgrGXStatic.genmSyncTransactionType.Update
                SetDb(menmDb.Accountant)
                objClsSchedule = prvGXCCASchedule.GetByRowID(objLog.RowID)
                If objClsSchedule Is Nothing Then
                    ' is being deleted
                    Return True
                End If

                SetDb(menmDb.Local)
                If prvGXCCASchedule.GetByRowID(objLog.RowID) Is Nothing Then
                    ' was local deleted? Skip
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.WasDeletedOnClient
                    Return True
                End If

                ' update
                If objClsSchedule.IsValidForUpdate(objClsSchedule.ClassNumber = "10.1") = True Then
                    prvGXCCASchedule.Update(objClsSchedule)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                Else
                    Return False
                End If

                objLog.ObjectString = objClsSchedule.ClassNumber

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Brings a CCA schedule year across. No ObjectString is set, so these rows never reach the
    ''' final report. On insert the schedule ID is remapped first; a local year with the same
    ''' schedule and fiscal year is then overwritten in place by taking its RowID, and otherwise a
    ''' new row is inserted. The local schedule's class number is passed to the validators, so its
    ''' schedule must already exist locally.
    ''' </summary>
    Private Function SyncCCAScheduleYears(ByRef objLog As clsGXSynchronizationLog) As Boolean

        Dim objScheduleYear As clsGXCCAScheduleYears
        Dim objScheduleYearLocal As clsGXCCAScheduleYears

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                SetDb(menmDb.Accountant)
                objScheduleYear = prvGXCCAScheduleYears.GetByRowID(objLog.RowID)
                If objScheduleYear Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)

                ' handle foreign keys
                If mdicCCAIDChanges.ContainsKey(objScheduleYear.CCAScheduleID) Then
                    objScheduleYear.CCAScheduleID = mdicCCAIDChanges(objScheduleYear.CCAScheduleID)
                End If
                Dim objSchedule As clsGXCCASchedule = prvGXCCASchedule.GetByKey(objScheduleYear.CCAScheduleID)

                objScheduleYearLocal = prvGXCCAScheduleYears.GetByCCAScheduleAndFiscalYear(objScheduleYear.CCAScheduleID, objScheduleYear.FiscalYearID)
                If objScheduleYearLocal Is Nothing = False Then
                    ' exists, updating
                    objScheduleYear.RowID = objScheduleYearLocal.RowID
                    If objScheduleYear.IsValidForUpdate(objSchedule.ClassNumber) Then
                        prvGXCCAScheduleYears.Update(objScheduleYear)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                    Else
                        Return False
                    End If
                Else
                    ' insert
                    If objScheduleYear.IsValidForInsert(objSchedule.ClassNumber) Then
                        prvGXCCAScheduleYears.Insert(objScheduleYear)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                    Else
                        Return False
                    End If
                End If

            Case mgrGXStatic.genmSyncTransactionType.Update
                SetDb(menmDb.Accountant)
                objScheduleYear = prvGXCCAScheduleYears.GetByRowID(objLog.RowID)
                If objScheduleYear Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                If prvGXCCAScheduleYears.GetByRowID(objLog.RowID) Is Nothing Then
                    ' was local deleted? Skip
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.WasDeletedOnClient
                    Return True
                End If

                ' OK
                Dim objSchedule As clsGXCCASchedule = prvGXCCASchedule.GetByKey(objScheduleYear.CCAScheduleID)
                If objScheduleYear.IsValidForUpdate(objSchedule.ClassNumber) Then
                    prvGXCCAScheduleYears.Update(objScheduleYear)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                Else
                    Return False
                End If

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Copies a capital asset. An insert points the asset at the local CCA schedule when that
    ''' schedule was matched by class number earlier in the loop. An update is written only if the
    ''' asset still exists locally; otherwise the entry is marked WasDeletedOnClient.
    ''' </summary>
    Private Function SyncCapitalAssets(ByRef objLog As clsGXSynchronizationLog) As Boolean

        Dim objAsset As clsGXCapitalAssets

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                SetDb(menmDb.Accountant)
                objAsset = prvGXCapitalAssets.GetByRowID(objLog.RowID)
                If objAsset Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)

                ' handle foreign keys
                If mdicCCAIDChanges.ContainsKey(objAsset.CCAScheduleID) Then
                    objAsset.CCAScheduleID = mdicCCAIDChanges(objAsset.CCAScheduleID)
                End If

                ' insert
                If objAsset.IsValidForInsert Then
                    prvGXCapitalAssets.Insert(objAsset)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                Else
                    Return False
                End If

                objLog.ObjectString = objAsset.Description

            Case mgrGXStatic.genmSyncTransactionType.Update
                SetDb(menmDb.Accountant)
                objAsset = prvGXCapitalAssets.GetByRowID(objLog.RowID)
                If objAsset Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                If prvGXCapitalAssets.GetByRowID(objLog.RowID) Is Nothing Then
                    ' was local deleted? Skip
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.WasDeletedOnClient
                    Return True
                End If

                ' update
                If objAsset.IsValidForUpdate Then
                    prvGXCapitalAssets.Update(objAsset)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                Else
                    Return False
                End If

                objLog.ObjectString = objAsset.Description

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Copies a memorized transaction and its detail lines. On insert, the header and its details
    ''' are read from the accountant file, the header name is made unique, the header is inserted,
    ''' and then each detail is validated and inserted in order; the first invalid detail stops the
    ''' sync. On update, only the header is written, after the same name de-duplication, and only if
    ''' the row still exists locally.
    ''' </summary>
    Private Function SyncMemorizedTransactions(ByRef objLog As clsGXSynchronizationLog) As Boolean

        Dim objTransactions As clsGXMemorizedTransactions
        Dim lstDetails As List(Of clsGXMemorizedTransactionDetails)

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                SetDb(menmDb.Accountant)
                objTransactions = prvGXMemorizedTransactions.GetByRowID(objLog.RowID)
                If objTransactions Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If
                ' Details are read here because the next SetDb makes the local file current.
                lstDetails = prvGXMemorizedTransactionDetails.GetListByMemorizedTransactionID(objTransactions.MemorizedTransactionID)

                SetDb(menmDb.Local)
                Dim intCtr As Integer = 0
                Dim strName As String = objTransactions.TransactionName

                ' Only the duplicate-name error code is retried. For example, 'Monthly rent'
                ' becomes 'Monthly rent (1)', then 'Monthly rent (2)', always built from the
                ' original name.
                Do While objTransactions.IsValidForInsertUpdateGen() = False

                    ' handle duplicate names for memorized transactions by adding a number in brackets
                    If ErrorCode <> 1120009984 Then
                        Return False
                    End If

                    intCtr += 1
                    objTransactions.TransactionName = strName & " (" & intCtr & ")"

                Loop

                ' insert
                If objTransactions.IsValidForInsert Then
                    prvGXMemorizedTransactions.Insert(objTransactions)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                Else
                    Return False
                End If

                ' Detail rows are inserted as read from the accountant file, after the header
                ' exists locally.
                For Each objDetail As clsGXMemorizedTransactionDetails In lstDetails
                    If objDetail.IsValidForInsert = False Then
                        Return False
                    Else
                        prvGXMemorizedTransactionDetails.Insert(objDetail)
                    End If
                Next

                objLog.ObjectString = objTransactions.TransactionName

            Case mgrGXStatic.genmSyncTransactionType.Update
                SetDb(menmDb.Accountant)
                objTransactions = prvGXMemorizedTransactions.GetByRowID(objLog.RowID)
                If objTransactions Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                If prvGXMemorizedTransactions.GetByRowID(objLog.RowID) Is Nothing Then
                    ' was local deleted? Skip
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.WasDeletedOnClient
                    Return True
                End If

                ' OK
                Dim intCtr As Integer = 0
                Dim strName As String = objTransactions.TransactionName

                Do While objTransactions.IsValidForInsertUpdateGen() = False

                    ' handle duplicate names for memorized transactions by adding a number in brackets
                    If ErrorCode <> 1120009984 Then
                        Return False
                    End If

                    intCtr += 1
                    objTransactions.TransactionName = strName & " (" & intCtr & ")"

                Loop

                If objTransactions.IsValidForUpdate Then
                    prvGXMemorizedTransactions.Update(objTransactions)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                Else
                    Return False
                End If

                objLog.ObjectString = objTransactions.TransactionName

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Copies inventory adjustment rows on insert or update, with the same WasDeletedOnClient rule
    ''' for updates as the other handlers. The report text joins the fiscal year end as a short date
    ''' and the mandatory and optional amounts as currency, with single spaces between them, each
    ''' formatted for the current culture.
    ''' </summary>
    Private Function SyncOptionalMandatoryInventoryAdjustments(ByRef objLog As clsGXSynchronizationLog) As Boolean

        Dim objInventoryAdjustments As clsGXOptionalMandatoryInventoryAdjustments

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                SetDb(menmDb.Accountant)
                objInventoryAdjustments = prvGXOptionalMandatoryInventoryAdjustments.GetByRowID(objLog.RowID)
                If objInventoryAdjustments Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)

                ' insert (clsGXOptionalMandatoryInventoryAdjustments is an editable primary key object)
                If objInventoryAdjustments.IsValidForInsert Then
                    prvGXOptionalMandatoryInventoryAdjustments.Insert(objInventoryAdjustments)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                Else
                    Return False
                End If

                objLog.ObjectString = objInventoryAdjustments.GetFiscalYear.FiscalYearEnd.ToString("d") & " " & objInventoryAdjustments.MandatoryInventoryAdjustmentAmount.ToString("c") & " " & objInventoryAdjustments.OptionalInventoryAdjustmentAmount.ToString("c")

            Case mgrGXStatic.genmSyncTransactionType.Update
                SetDb(menmDb.Accountant)
                objInventoryAdjustments = prvGXOptionalMandatoryInventoryAdjustments.GetByRowID(objLog.RowID)
                If objInventoryAdjustments Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                If prvGXOptionalMandatoryInventoryAdjustments.GetByRowID(objLog.RowID) Is Nothing Then
                    ' was local deleted? Skip
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.WasDeletedOnClient
                    Return True
                End If

                ' update
                If objInventoryAdjustments.IsValidForUpdate Then
                    prvGXOptionalMandatoryInventoryAdjustments.Update(objInventoryAdjustments)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                Else
                    Return False
                End If

                objLog.ObjectString = objInventoryAdjustments.GetFiscalYear.FiscalYearEnd.ToString("d") & " " & objInventoryAdjustments.MandatoryInventoryAdjustmentAmount.ToString("c") & " " & objInventoryAdjustments.OptionalInventoryAdjustmentAmount.ToString("c")

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Replaces the four AgriStability detail tables wholesale: all local rows are deleted, every
    ''' row is read from the accountant file, and each row is inserted after validation. Acres
    ''' planted and acres unharvested rows have their commodity IDs remapped first, so this must run
    ''' after the setup loop has filled that map. The first invalid row returns False, and because
    ''' Sync then returns without committing, the deletions are not committed.
    ''' </summary>
    Private Function SyncAgriStability() As Boolean
        ' This deletes all of the AgriStability data and re-inserts it
        Dim lstAcresPlanted As List(Of clsGXAgriStabilityAcresPlanted)
        Dim lstAcresUnharvested As List(Of clsGXAgriStabilityAcresUnharvested)
        Dim listPEIPerishable As List(Of clsGXAgriStabilityPEIPerishableSales)
        Dim listPEIResale As List(Of clsGXAgriStabilityPEIResaleAccounts)

        SetDb(menmDb.Local)
        ' The local deletes run first, with MAIN current, inside the Sync transaction.
        prvGXAgriStabilityAcresPlanted.DeleteAll()
        prvGXAgriStabilityAcresUnharvested.DeleteAll()
        prvGXAgriStabilityPEIPerishableSales.DeleteAll()
        prvGXAgriStabilityPEIResaleAccounts.DeleteAll()

        ' Get the data from the accountant copy
        SetDb(menmDb.Accountant)
        ' All four lists are loaded before switching back, because every insert below must go to
        ' the local connection.
        lstAcresPlanted = prvGXAgriStabilityAcresPlanted.GetListAll()
        lstAcresUnharvested = prvGXAgriStabilityAcresUnharvested.GetListAll()
        listPEIPerishable = prvGXAgriStabilityPEIPerishableSales.GetListAll()
        listPEIResale = prvGXAgriStabilityPEIResaleAccounts.GetListAll()
        SetDb(menmDb.Local)


        For Each acresPlanted As clsGXAgriStabilityAcresPlanted In lstAcresPlanted
            If mdicAgriStabilityCommoditiesIDChanges.ContainsKey(acresPlanted.AgriStabilityCommodityID) Then
                acresPlanted.AgriStabilityCommodityID = mdicAgriStabilityCommoditiesIDChanges(acresPlanted.AgriStabilityCommodityID)
            End If
            If acresPlanted.IsValidForInsert = False Then
                Return False
            Else
                prvGXAgriStabilityAcresPlanted.Insert(acresPlanted)
            End If
        Next

        For Each acresUnharvested As clsGXAgriStabilityAcresUnharvested In lstAcresUnharvested
            If mdicAgriStabilityCommoditiesIDChanges.ContainsKey(acresUnharvested.AgriStabilityCommodityID) Then
                acresUnharvested.AgriStabilityCommodityID = mdicAgriStabilityCommoditiesIDChanges(acresUnharvested.AgriStabilityCommodityID)
            End If
            If acresUnharvested.IsValidForInsert = False Then
                Return False
            Else
                prvGXAgriStabilityAcresUnharvested.Insert(acresUnharvested)
            End If
        Next

        For Each PEIPerishableAccount As clsGXAgriStabilityPEIPerishableSales In listPEIPerishable
            If PEIPerishableAccount.IsValidForInsert = False Then
                Return False
            Else
                prvGXAgriStabilityPEIPerishableSales.Insert(PEIPerishableAccount)
            End If
        Next

        For Each PEIResaleAccount As clsGXAgriStabilityPEIResaleAccounts In listPEIResale
            If PEIResaleAccount.IsValidForInsert = False Then
                Return False
            Else
                prvGXAgriStabilityPEIResaleAccounts.Insert(PEIResaleAccount)
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Copies the accountant's notes into the local system settings and reports through the ByRef
    ''' flag whether they differ from the local notes. The record written back also has DividerDate
    ''' reset to cndtEmptyDate and AccountantCopyID cleared, which is the local value that
    ''' IsDatabaseValid compares against.
    ''' </summary>
    Private Function SyncSystemSettings(ByRef blnAccountantNotesExist As Boolean) As Boolean

        SetDb(menmDb.Accountant)
        ' Read while the accountant connection is current, so the notes come from the accountant
        ' file.
        Dim strAccountantNotes As String = mgrGXSystemSettings.GetRecordNoCache.AccountantNotes

        SetDb(menmDb.Local)
        Dim objSystemSettings As clsGXSystemSettings = mgrGXSystemSettings.Settings.Clone()

        ' Uses VB's default binary string comparison, so a change in letter case alone also counts
        ' as a change.
        blnAccountantNotesExist = objSystemSettings.AccountantNotes <> strAccountantNotes
        objSystemSettings.AccountantNotes = strAccountantNotes
        objSystemSettings.DividerDate = cndtEmptyDate
        objSystemSettings.AccountantCopyID = String.Empty

        If objSystemSettings.IsValidForUpdate = False Then
            Return False
        Else
            prvGXSystemSettings.Update(objSystemSettings)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies one transaction and its details from the accountant file; the entry type chooses
    ''' between SyncInsertTransaction and SyncUpdateTransaction. Reversal links are kept only if the
    ''' reversed transaction exists locally. On insert, when it exists, the new transaction is
    ''' inserted and UpdateReversal then points the original back at it. Commodity IDs on inserted
    ''' details are remapped to local IDs.
    ''' </summary>
    Private Function SyncTransactions(ByRef objLog As clsGXSynchronizationLog) As Boolean

        Dim blnReversal As Boolean = False

        SetDb(menmDb.Accountant)
        Dim objtransaction As clsGXTransactions = prvGXTransactions.GetByRowID(objLog.RowID)

        If objtransaction Is Nothing Then
            ' is being deleted
            ' ignore
            Return True
        End If
        ' Details are fetched by the accountant's transaction ID before the switch to local.
        Dim lstDetails As List(Of clsGXTransactionDetails) = prvGXTransactionDetails.GetListByTransactionID(objtransaction.TransactionID)

        SetDb(menmDb.Local)

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                ' A reversal whose original is missing locally is inserted as an ordinary
                ' transaction. blnReversal stays False, so the loop below clears the details'
                ' reversal links as well.
                If objtransaction.TransactionIDBeingReversed <> String.Empty Then
                    If prvGXTransactions.Exists(objtransaction.TransactionIDBeingReversed) = False Then
                        ' original transaction has been deleted
                        objtransaction.TransactionIDBeingReversed = String.Empty
                    Else
                        blnReversal = True
                        ' When CanReverseTransaction refuses with this error code, a warning is
                        ' logged against this RowID for payments and receipts, and Sync attaches
                        ' it to the report entry after the commit. The insert still goes ahead.
                        If mgrGXTransactions.CanReverseTransaction(objtransaction.TransactionIDBeingReversed, False) = False _
                            AndAlso ErrorCode = 2090652613 Then
                            ' This error gets raised when the transaction has been reversed or the transaction is a partial adjustment
                            ' We need to tell the end user the record or transaction the original was applied to in order to recreate
                            ' this partial adjustment.  The transactiontypes that are partial adjustments are a receipt or a payment.
                            ' Reversing agristability adjustments is too complicated to track
                            If objtransaction.TransactionType = "P" Then
                                glbErrorLog.AddError(880964524, 760, objtransaction.RowID, "", "", "")
                            End If
                            If objtransaction.TransactionType = "R" Then
                                glbErrorLog.AddError(-1611723908, 760, objtransaction.RowID, "", "", "")
                            End If
                        End If
                    End If
                End If

                For Each objDetail As clsGXTransactionDetails In lstDetails
                    ' Details that are not part of a reversal lose any detail-level reversal link,
                    ' to match the header.
                    If blnReversal = False Then
                        objDetail.TransactionDetailIDBeingReversed = String.Empty
                    End If
                    If mdicAgriStabilityCommoditiesIDChanges.ContainsKey(objDetail.AgriStabilityCommodityID) Then
                        objDetail.AgriStabilityCommodityID = mdicAgriStabilityCommoditiesIDChanges(objDetail.AgriStabilityCommodityID)
                    End If
                Next

                ' perform the synchronization
                If mgrGXTransactions.SyncInsertTransaction(objtransaction, lstDetails) Then
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                Else
                    Return False
                End If

                ' mark the reversal link (the details are a match on the transaction id)

                If blnReversal Then
                    ' Runs after the insert so the original can point at IDs that now exist
                    ' locally. A failure stops the sync.
                    If UpdateReversal(objtransaction, lstDetails) = False Then
                        Return False
                    End If
                End If

            Case mgrGXStatic.genmSyncTransactionType.Update
                ' Updates keep their reversal links unless the original is missing locally; in
                ' that case the header link and all detail links are cleared.
                If objtransaction.TransactionIDBeingReversed <> String.Empty Then
                    If prvGXTransactions.Exists(objtransaction.TransactionIDBeingReversed) = False Then
                        ' original transaction has been deleted
                        objtransaction.TransactionIDBeingReversed = String.Empty
                        For Each objDetail As clsGXTransactionDetails In lstDetails
                            objDetail.TransactionDetailIDBeingReversed = String.Empty
                        Next
                    End If
                End If

                If mgrGXTransactions.SyncUpdateTransaction(objtransaction, lstDetails) = True Then
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                Else
                    Return False
                End If

        End Select

        ' The report text is a message template filled with the audit number, short date,
        ' transaction type text, description and amount. The amount format shows 1234.5 as
        ' 1,234.50, -1234.5 as (1,234.50), and 0 as .00.
        objLog.ObjectString = String.Format(utlMsg.GetString(1074468158, "", "", ""), objtransaction.AuditNumber, objtransaction.TransactionDate.ToString("d"), mgrGXStatic.StText(mgrGXStatic.genmSStatic.TransactionType, objtransaction.TransactionType), objtransaction.Description, objtransaction.Amount.ToString("##,###,###.00;(##,###,###.00)"))

        Return True

    End Function

    ''' <summary>
    ''' Makes the reversal link two-way after a reversing transaction has been inserted. The
    ''' original transaction is loaded locally by TransactionIDBeingReversed and set to point at the
    ''' new transaction's ID. Each original detail is loaded by its TransactionDetailIDBeingReversed
    ''' and set to point at the matching new detail, then the original is saved through
    ''' SyncUpdateTransaction. For example, a new T2 that reverses T1 ends with T1 pointing at T2
    ''' and T2 pointing at T1, detail by detail.
    ''' </summary>
    Private Function UpdateReversal(ByVal obj As clsGXTransactions, ByVal lst As List(Of clsGXTransactionDetails)) As Boolean

        ' no need to inserted this transaction - it was inserted earlier.
        ' but we do need to update the transaction ID and any of the detail transaction ids to the RowID of this inserted record. Then we need to resave them (recursive)

        Dim objOrig As clsGXTransactions = mgrGXTransactions.GetByKey(obj.TransactionIDBeingReversed)
        objOrig.TransactionIDBeingReversed = obj.TransactionID

        Dim lstDetailOrig As List(Of clsGXTransactionDetails) = New List(Of clsGXTransactionDetails)

        For Each objDetail As clsGXTransactionDetails In lst
            Dim objDetailOrig As clsGXTransactionDetails = prvGXTransactionDetails.GetByKey(objDetail.TransactionDetailIDBeingReversed)
            objDetailOrig.TransactionDetailIDBeingReversed = objDetail.TransactionDetailID
            lstDetailOrig.Add(objDetailOrig)
        Next

        Return mgrGXTransactions.SyncUpdateTransaction(objOrig, lstDetailOrig)

    End Function

    ''' <summary>
    ''' Matches T1163 codes by their Code rather than by ID. On insert, an existing local code with
    ''' the same Code is overwritten in place after taking over its RowID and ID, and the ID pair is
    ''' stored for SyncAccounts; otherwise the code is inserted. On update, the row is written only
    ''' if its RowID still exists locally; otherwise the entry is marked WasDeletedOnClient.
    ''' </summary>
    Private Function SyncT1163Codes(ByRef objLog As clsGXSynchronizationLog) As Boolean
        ' These are PK auto increment tables so we need to match them up using the Code

        Dim Obj As clsGXT1163Codes
        Dim ObjLocal As clsGXT1163Codes = Nothing

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                ' Perform unique object test

                SetDb(menmDb.Accountant)
                Obj = prvGXT1163Codes.GetByRowID(objLog.RowID)
                If Obj Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                ObjLocal = prvGXT1163Codes.GetByCode(Obj.Code)
                If ObjLocal Is Nothing = False Then
                    ' then update the RowID

                    If mdicT1163IDChanges.ContainsKey(Obj.T1163CodeID) = False Then
                        mdicT1163IDChanges.Add(Obj.T1163CodeID, ObjLocal.T1163CodeID)
                    End If

                    Obj.RowID = ObjLocal.RowID
                    Obj.T1163CodeID = ObjLocal.T1163CodeID

                End If

                If ObjLocal Is Nothing = False Then
                    ' exists, updating
                    If Obj.IsValidForUpdate() = True Then
                        prvGXT1163Codes.Update(Obj)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                    Else
                        Return False
                    End If
                Else
                    ' insert
                    If Obj.IsValidForInsert() Then
                        prvGXT1163Codes.Insert(Obj)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                    Else
                        Return False
                    End If
                End If

                objLog.ObjectString = Obj.Description

            Case mgrGXStatic.genmSyncTransactionType.Update
                SetDb(menmDb.Accountant)
                Obj = prvGXT1163Codes.GetByRowID(objLog.RowID)
                If Obj Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                ObjLocal = prvGXT1163Codes.GetByRowID(objLog.RowID)
                If ObjLocal Is Nothing Then
                    ' was local deleted? Skip
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.WasDeletedOnClient
                    Return True
                End If

                ' update
                If Obj.IsValidForUpdate() = True Then
                    prvGXT1163Codes.Update(Obj)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                Else
                    Return False
                End If

                objLog.ObjectString = Obj.Description

        End Select

        Return True
    End Function

    ''' <summary>
    ''' Same matching rules as SyncT1163Codes, applied to T2042 codes and mdicT2042IDChanges.
    ''' </summary>
    Private Function SyncT2042Codes(ByRef objLog As clsGXSynchronizationLog) As Boolean
        ' These are PK auto increment tables so we need to match them up using the Code

        Dim Obj As clsGXT2042Codes
        Dim ObjLocal As clsGXT2042Codes = Nothing

        Select Case objLog.TransactionType

            Case mgrGXStatic.genmSyncTransactionType.Insert
                ' Perform unique object test

                SetDb(menmDb.Accountant)
                Obj = prvGXT2042Codes.GetByRowID(objLog.RowID)
                If Obj Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                ObjLocal = prvGXT2042Codes.GetByCode(Obj.Code)
                If ObjLocal Is Nothing = False Then
                    ' then update the RowID

                    If mdicT2042IDChanges.ContainsKey(Obj.T2042CodeID) = False Then
                        mdicT2042IDChanges.Add(Obj.T2042CodeID, ObjLocal.T2042CodeID)
                    End If

                    Obj.RowID = ObjLocal.RowID
                    Obj.T2042CodeID = ObjLocal.T2042CodeID

                End If

                If ObjLocal Is Nothing = False Then
                    ' exists, updating
                    If Obj.IsValidForUpdate() = True Then
                        prvGXT2042Codes.Update(Obj)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                    Else
                        Return False
                    End If
                Else

                    ' insert
                    If Obj.IsValidForInsert() Then
                        prvGXT2042Codes.Insert(Obj)
                        objLog.SyncResult = mgrGXStatic.genmSyncResult.Inserted
                    Else
                        Return False
                    End If
                End If

                objLog.ObjectString = Obj.Description

            Case mgrGXStatic.genmSyncTransactionType.Update
                SetDb(menmDb.Accountant)
                Obj = prvGXT2042Codes.GetByRowID(objLog.RowID)
                If Obj Is Nothing Then
                    ' is being deleted
                    ' ignore
                    Return True
                End If

                SetDb(menmDb.Local)
                ObjLocal = prvGXT2042Codes.GetByRowID(objLog.RowID)
                If ObjLocal Is Nothing Then
                    ' was local deleted? Skip
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.WasDeletedOnClient
                    Return True
                End If

                ' update
                If Obj.IsValidForUpdate() = True Then
                    prvGXT2042Codes.Update(Obj)
                    objLog.SyncResult = mgrGXStatic.genmSyncResult.Updated
                Else
                    Return False
                End If

                objLog.ObjectString = Obj.Description

        End Select

        Return True
    End Function

#End Region

#Region " Log "

    ''' <summary>
    ''' Appended, with no line break, when LogWrite is given a null line.
    ''' </summary>
    Private Const mcstrLogNothing As String = "NOTHING!"
    ''' <summary>
    ''' Per-record results of the last successful Sync, plus any adjustment and notes summary lines.
    ''' Nothing after any failed Sync, and an empty list before the first one.
    ''' </summary>
    Public ReadOnly Property Log() As List(Of clsGXSynchronizationLog)
        Get
            Return mlstLogComplete
        End Get
    End Property

    ''' <summary>
    ''' Appends the whole accumulated trace to Sync.log in the local settings folder. Any IO error
    ''' is swallowed and reported only as False, which Sync does not check.
    ''' </summary>
    Private Function LogUpdate() As Boolean

        Try
            File.AppendAllText(utlLocal.GetLocalSettingsPath(mcstrSyncLogFile, False), mstrLog)
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds a traced line and counts it. A line containing ',succeeded,insert,',
    ''' ',succeeded,update,' or ',succeeded,delete,' raises the matching counter; the checks run in
    ''' that order, so each line counts at most once.
    ''' </summary>
    Private Sub LogWrite(ByVal objLog As clsGXSynchronizationLog, ByVal strLine As String)

        If strLine Is Nothing = False Then
            mstrLog += strLine + vbCrLf
            If strLine.Contains(",succeeded,insert,") Then
                mintRecordsAdded += 1
            ElseIf strLine.Contains(",succeeded,update,") Then
                mintRecordsUpdated += 1
            ElseIf strLine.Contains(",succeeded,delete,") Then
                mintRecordsDeleted += 1
            End If
        Else
            mstrLog += mcstrLogNothing
        End If

    End Sub

    ''' <summary>
    ''' Variant used for phase markers and discarded entries; it never changes the counters.
    ''' </summary>
    Private Sub LogWrite(ByVal strLine As String)

        If strLine Is Nothing = False Then
            mstrLog += strLine + vbCrLf
        Else
            mstrLog += mcstrLogNothing
        End If

    End Sub

    ''' <summary>
    ''' The trace starts with BEGIN, then '0,' with the local and accountant file paths, then '0,'
    ''' with the current time in 24-hour yyyy/MM/dd HH:mm:ss form.
    ''' </summary>
    Private Sub LogWriteHeader(ByVal strLocalFile As String, ByVal strAccountantFile As String)

        LogWrite("BEGIN")
        LogWrite("0," & strLocalFile & ", " & strAccountantFile)
        LogWrite("0," & Format(Now, "yyyy/MM/dd HH:mm:ss"))

    End Sub

    ''' <summary>
    ''' Each phase marker writes its phase number first, the same number that starts the per-record
    ''' lines of that phase: 1 for discarded log entries, 3 for setup records, 4 for transactions.
    ''' </summary>
    Private Sub LogWriteClean()
        LogWrite("1,clean log")
    End Sub

    Private Sub LogWriteAccounts()
        LogWrite("2,fix accounts")
    End Sub

    Private Sub LogWriteSetup()
        LogWrite("3,setup records")
    End Sub

    Private Sub LogWriteRecords()
        LogWrite("4,other records")
    End Sub

    Private Sub LogWriteAgriStability()
        LogWrite("5,agristability")
    End Sub

    ''' <summary>
    ''' Written as phase 6 even though Sync runs the settings step before accounts, so the numbers
    ''' label phases rather than their order.
    ''' </summary>
    Private Sub LogWriteSystemSettings()
        LogWrite("6,system settings")
    End Sub

    Private Sub LogWriteFooter()
        LogWrite("END")
    End Sub

#End Region


End Class
