' Records one synchronisation event: the table and transaction type affected, batch and row IDs, a
' sequence key, and the outcome, error text and object description. Validation checks the ID
' lengths and that the table and transaction type are known values; each failure is recorded
' through glbError.SetError before returning False. ReportLine turns the stored table, transaction
' type, object string and error message into a localised report line. If a non-empty line has been
' assigned directly, it returns that text instead.
Option Explicit On
Imports System.Data.SqlClient

Friend Class clsGXSynchronizationLog

#Region "  Class-level declarations (CODE-01J)  "
    ''' <summary>
    ''' Key of the log entry: GetListKey returns it as text and IsValidForDeleteGen looks the row up
    ''' by it. It is not range-checked during validation.
    ''' </summary>
    Protected mintSequenceID As Integer
    Protected mstrBatchID As String = String.Empty
    Protected mstrRowID As String = String.Empty
    Protected mintDBTableID As Integer
    Protected mintTransactionType As Integer
    ''' <summary>
    ''' SyncResult, ReportLine, ErrorMessage and ObjectString have no entries in menmFields and are
    ''' not checked by IsValidForInsertUpdateGen.
    ''' </summary>
    Private mintSyncResult As mgrGXStatic.genmSyncResult
    ''' <summary>
    ''' Has no initializer, so it starts as Nothing; the ReportLine getter treats Nothing like an
    ''' empty string and builds the line.
    ''' </summary>
    Private mstrReportLine As String
    Private mstrErrorMessage As String = String.Empty
    Private mstrObjectString As String = String.Empty
#End Region

#Region "  Field-size constants (CODE-02A)  "
#End Region

#Region "  Property procedures (CODE-03A)  "
    Public Property SequenceID() As Integer
        Get
            SequenceID = mintSequenceID
        End Get
        Set(ByVal Value As Integer)
            mintSequenceID = Value
        End Set
    End Property
    Public Property BatchID() As String
        Get
            BatchID = mstrBatchID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrBatchID = Value.Trim
        End Set
    End Property
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                Value = String.Empty
            End If
            mstrRowID = Value.Trim
        End Set
    End Property
    Public Property DBTableID() As Integer
        Get
            DBTableID = mintDBTableID
        End Get
        Set(ByVal Value As Integer)
            mintDBTableID = Value
        End Set
    End Property
    Public Property TransactionType() As Integer
        Get
            TransactionType = mintTransactionType
        End Get
        Set(ByVal Value As Integer)
            mintTransactionType = Value
        End Set
    End Property
#End Region

#Region "  Field names as enums (CODE-02C)  "
    ''' <summary>
    ''' Field identifiers passed as the second argument of glbError.SetError in the validation
    ''' checks below.
    ''' </summary>
    Friend Enum menmFields
        SequenceID = 664
        BatchID = 665
        RowID = 666
        DBTableID = 667
        TransactionType = 668
    End Enum
#End Region

#Region "  IsValidForInsertUpdate (CODE-05B)  "
    ''' <summary>
    ''' Stops at the first failing field and records one error. Each GUID field may be empty or
    ''' exactly 36 characters, and only its length is tested.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' This code validates each property against the database field.
        ' Verify BatchID
        If Len(mstrBatchID) <> 0 And Len(mstrBatchID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXSynchronizationLog.menmFields.BatchID,
             "BatchID", "", "")
            Return False
        End If
        ' Verify RowID
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, clsGXSynchronizationLog.menmFields.RowID,
             "RowID", "", "")
            Return False
        End If
        ' Verify DBTableID
        If Not [Enum].IsDefined(GetType(mgrDbCommon.genmTable), mintDBTableID) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXSynchronizationLog.menmFields.DBTableID,
             "DBTableID", "", "")

            Return False
        End If
        ' Verify TransactionType
        If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.SyncTransactionType, mintTransactionType) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, clsGXSynchronizationLog.menmFields.TransactionType,
             "TransactionType", "", "")

            Return False
        End If
        Return True
    End Function
#End Region

#Region "  IsValidForDelete (CODE-05D)  "
    ''' <summary>
    ''' Delete is permitted only when prvGXSynchronizationLog finds a row with the current
    ''' SequenceID.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean
        ' Verify that the row exists
        If Not prvGXSynchronizationLog.Exists(mintSequenceID) Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, "", "", "")
            Return False
        End If
        Return True
    End Function
#End Region

#Region "  GetListKey (CODE-07A)  "
    ''' <summary>
    ''' A new entry still holding 0 yields the key "0".
    ''' </summary>
    Public Function GetListKey() As String
        ' Return the primary key as the list key.
        GetListKey = CStr(mintSequenceID)
    End Function
#End Region

#Region "  Clone (CODE-07C)  "
    Public Function Clone() As clsGXSynchronizationLog
        ' Shallow copy; the fields are Integers, an enum value and Strings, so the copy can be
        ' reassigned without affecting the original.
        Return MemberwiseClone()
    End Function
#End Region

#Region "  Constructors (CODE-07D)  "
    ''' <summary>
    ''' Sets only the table and transaction type. SequenceID stays 0 and both IDs stay empty, which
    ''' the GUID checks accept.
    ''' </summary>
    Public Sub New(ByVal intDBTableID As Integer, ByVal intTransactionType As Integer)
        mintDBTableID = intDBTableID
        mintTransactionType = intTransactionType
    End Sub
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

    Public Property SyncResult() As mgrGXStatic.genmSyncResult
        Get
            SyncResult = mintSyncResult
        End Get
        Set(ByVal Value As mgrGXStatic.genmSyncResult)
            mintSyncResult = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the ID setters, this setter neither trims nor replaces Nothing. ReportLine still
    ''' treats Nothing as empty, because VB string comparison equates Nothing with String.Empty.
    ''' </summary>
    Public Property ErrorMessage() As String
        Get
            ErrorMessage = mstrErrorMessage
        End Get
        Set(ByVal Value As String)
            mstrErrorMessage = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given and appended after the table label in ReportLine.
    ''' </summary>
    Public Property ObjectString() As String
        Get
            ObjectString = mstrObjectString
        End Get
        Set(ByVal Value As String)
            mstrObjectString = Value
        End Set
    End Property

    Public Property ReportLine() As String
        Get
            ' A non-empty assigned line is returned as is and the stored fields are ignored.
            ' Otherwise the line is rebuilt on every read and not cached.
            If mstrReportLine <> String.Empty Then
                Return mstrReportLine
            End If
            Dim strTable As String = String.Empty
            ' Chooses the message by table and, for most tables, by transaction type: Insert gives
            ' the Added message and any other type gives the Updated one. Accounts and Contacts
            ' always use Added, the four AgriStability tables always use Updated, and CCASchedule
            ' and CCAScheduleYears share the same pair. An unlisted table leaves the label empty,
            ' so the line begins with a space.
            Select Case DBTableID
                Case mgrDbCommon.genmTable.AgriStabilityAcresPlanted, mgrDbCommon.genmTable.AgriStabilityAcresUnharvested,
               mgrDbCommon.genmTable.AgriStabilityPEIResaleAccounts, mgrDbCommon.genmTable.AgriStabilityPEIPerishableSales
                    strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedAgristability, "", "", "")
                Case mgrDbCommon.genmTable.Accounts
                    strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedAccount, "", "", "")
                Case mgrDbCommon.genmTable.AgriStabilityCommodities
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedAgriStabilityCommodity, "", "", "")
                    Else
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedAgriStabilityCommodity, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.CapitalAssets
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedCapitalAsset, "", "", "")
                    Else
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedCapitalAsset, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.CCASchedule
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedCCASchedule, "", "", "")
                    Else
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedCCASchedule, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.CCAScheduleYears
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedCCASchedule, "", "", "")
                    Else
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedCCASchedule, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.Contacts
                    strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedContact, "", "", "")
                Case mgrDbCommon.genmTable.MemorizedTransactions
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedMemorizedTransaction, "", "", "")
                    Else
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedMemorizedTransaction, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.OptionalMandatoryInventoryAdjustments
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedOptionalMandatoryInventoryAdjustments, "", "", "")
                    Else
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedOptionalMandatoryInventoryAdjustments, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.Transactions
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedTransaction, "", "", "")
                    Else
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedTransaction, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.T1163Codes
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedT1163Code, "", "", "")
                    Else
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedT1163Code, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.T2042Codes
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedT2042Code, "", "", "")
                    Else
                        strTable = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedT2042Code, "", "", "")
                    End If
            End Select
            ' Example: a Transactions insert with ObjectString "ABC" gives the AddedTransaction
            ' text, a space and "ABC".
            strTable = strTable & " " & mstrObjectString
            ' The error goes on its own line after CRLF. The result is the label, a space and the
            ' object string, then the RptError label and the message.
            If mstrErrorMessage <> String.Empty Then
                strTable = strTable & vbCrLf & utlMsg.GetString(utlMsgBase.AccountantSync.RptError, "", "", "") & " " &
             mstrErrorMessage
            End If
            Return strTable
        End Get
        Set(ByVal Value As String)
            ' Assigning an empty string or Nothing makes the getter build the line from the fields
            ' again.
            mstrReportLine = Value
        End Set
    End Property

    ''' <summary>
    ''' Insert and update both need only the generic field checks; no required-field step follows.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If
        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If
        Return True
    End Function

    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then
            Return False
        End If
        Return True
    End Function

End Class
