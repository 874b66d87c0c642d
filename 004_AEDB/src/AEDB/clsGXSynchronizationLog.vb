' Describes one synchronization record: the batch, the changed row, its table and the kind of
' transaction, plus its result, an optional error message and a text naming the object. The
' identifiers are checked before insert, update or delete, stopping at the first failing field and
' recording it through glbError.SetError. ReportLine turns the record into report text. An
' explicitly set line wins. Otherwise a localized label chosen by table and transaction type is
' followed by the object text and, when an error message exists, a second line carrying it.
Option Explicit On

Namespace AEDB
Friend Class clsGXSynchronizationLog
    ' -----------------------------------------------------------------
    Protected mintSequenceID As Int32
    ''' <summary>
    ''' BatchID and RowID pass validation only when empty or 36 characters long. Their setters trim
    ''' input and turn Nothing into an empty string.
    ''' </summary>
    Protected mstrBatchID As String
    Protected mstrRowID As String
    Protected mintDBTableID As Int32
    Protected mintTransactionType As Int32
    ''' <summary>
    ''' SyncResult, ErrorMessage and ObjectString are stored exactly as given, without trimming or
    ''' replacing Nothing.
    ''' </summary>
    Private mintSyncResult As mgrGXStatic.genmSyncResult
    ''' <summary>
    ''' While this is empty or Nothing, ReportLine builds the text on each read; once any other
    ''' value is set, that value is returned unchanged.
    ''' </summary>
    Private mstrReportLine As String
    Private mstrErrorMessage As String
    Private mstrObjectString As String
    ' CodeGen. Properties
    Public Property SequenceID() As Int32
        Set(ByVal Value As Int32)
            mintSequenceID = Value
        End Set
        Get
            SequenceID = mintSequenceID
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property BatchID() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrBatchID = String.Empty
            Else
                mstrBatchID = Value.Trim
            End If
        End Set
        Get
            BatchID = mstrBatchID
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property RowID() As String
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
        Get
            RowID = mstrRowID
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property DBTableID() As Int32
        Set(ByVal Value As Int32)
            mintDBTableID = Value
        End Set
        Get
            DBTableID = mintDBTableID
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property TransactionType() As Int32
        Set(ByVal Value As Int32)
            mintTransactionType = Value
        End Set
        Get
            TransactionType = mintTransactionType
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Checks run in the order BatchID, RowID, DBTableID, TransactionType and stop at the first
        ' failure. Len of Nothing is 0, so an unset ID passes.
        If Len(mstrBatchID) <> 0 And Len(mstrBatchID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.BatchID, "BatchID", "", "")
            Return False
        End If

        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        ' DBTableID must equal a value defined in mgrDbCommon.genmTable; a number lying between
        ' two defined values is still rejected.
        If Not System.Enum.IsDefined(GetType(mgrDbCommon.genmTable), mintDBTableID) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.DBTableID, "DBTableID", "", "")
            Return False
        End If

        ' TransactionType is checked through mgrGXStatic.StExists for the SyncTransactionType
        ' group rather than against an enum, yet a failure reports the same NotWithinEnumLimits
        ' error.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.SyncTransactionType, mintTransactionType) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.TransactionType, "TransactionType", "", "")
            Return False
        End If

        Return True
    End Function
    ' -----------------------------------------------------------------
    Protected Function IsValidForDeleteGen() As Boolean
        ' A delete is allowed only when the lookup by SequenceID finds a record; otherwise
        ' ForeignRecordMissing is recorded.
        If Not prvGXSynchronizationLog.Exists(mintSequenceID) Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, "", "", "")
            Return False
        End If
        Return True
    End Function
    ' -----------------------------------------------------------------
    Public Function GetListKey() As String
        ' The Int32 SequenceID is converted implicitly to text: 42 becomes "42", and a never-set
        ' sequence gives "0".
        Return mintSequenceID
    End Function
    ' -----------------------------------------------------------------
    Public Function Clone() As clsGXSynchronizationLog
        ' Shallow copy; every field is a string, an Int32 or an enum value, so the copy can be
        ' edited without changing the original.
        Return MemberwiseClone()
    End Function
    ' -----------------------------------------------------------------
    Public Sub New(ByVal intDBTableID As Int32, ByVal intTransactionType As Int32)
        ' mstrReportLine is left as Nothing, which ReportLine treats the same as empty. SyncResult
        ' keeps the enum's zero value.
        mstrBatchID = String.Empty
        mstrRowID = String.Empty
        mstrErrorMessage = String.Empty
        mstrObjectString = String.Empty

        mintDBTableID = intDBTableID
        mintTransactionType = intTransactionType
    End Sub
    ' -----------------------------------------------------------------
    Public Sub New()
        ' Unlike the other constructor, DBTableID and TransactionType stay 0, and pass validation
        ' only if 0 is a defined table and an existing transaction type.
        mstrBatchID = String.Empty
        mstrRowID = String.Empty
        mstrErrorMessage = String.Empty
        mstrObjectString = String.Empty
    End Sub
    ' -----------------------------------------------------------------
    Public Property SyncResult() As mgrGXStatic.genmSyncResult
        Set(ByVal Value As mgrGXStatic.genmSyncResult)
            mintSyncResult = Value
        End Set
        Get
            SyncResult = mintSyncResult
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property ErrorMessage() As String
        Set(ByVal Value As String)
            mstrErrorMessage = Value
        End Set
        Get
            ErrorMessage = mstrErrorMessage
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property ObjectString() As String
        Set(ByVal Value As String)
            mstrObjectString = Value
        End Set
        Get
            ObjectString = mstrObjectString
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Property ReportLine() As String
        Set(ByVal Value As String)
            mstrReportLine = Value
        End Set
        Get
            ' Visual Basic string comparison treats Nothing as equal to an empty string, so both
            ' cases fall through to building the line.
            If mstrReportLine <> String.Empty Then
                Return mstrReportLine
            End If

            Dim strReportLine As String = String.Empty

            ' The label depends on DBTableID and, for most tables, on whether TransactionType is
            ' Insert. Every other transaction type gets the second text. A table not listed
            ' leaves the label empty, so the line begins with a space.
            Select Case DBTableID
                Case mgrDbCommon.genmTable.AgriStabilityAcresPlanted, _
                        mgrDbCommon.genmTable.AgriStabilityAcresUnharvested, _
                        mgrDbCommon.genmTable.AgriStabilityPEIResaleAccounts, _
                        mgrDbCommon.genmTable.AgriStabilityPEIPerishableSales

                    ' All four AgriStability tables share one label, whatever the transaction type.
                    strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedAgristability, "", "", "")

                ' Accounts uses the Added text for every transaction type, not only Insert.
                Case mgrDbCommon.genmTable.Accounts
                    strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedAccount, "", "", "")

                Case mgrDbCommon.genmTable.AgriStabilityCommodities

                    ' Any transaction type other than Insert gets the Updated text.
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedAgriStabilityCommodity, "", "", "")
                    Else
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedAgriStabilityCommodity, "", "", "")
                    End If

                Case mgrDbCommon.genmTable.CapitalAssets
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedCapitalAsset, "", "", "")
                    Else
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedCapitalAsset, "", "", "")
                    End If

                Case mgrDbCommon.genmTable.CCASchedule
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedCCASchedule, "", "", "")
                    Else
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedCCASchedule, "", "", "")
                    End If

                Case mgrDbCommon.genmTable.CCAScheduleYears
                    ' Uses the same texts as CCASchedule, so both tables read alike in the
                    ' report.
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedCCASchedule, "", "", "")
                    Else
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedCCASchedule, "", "", "")
                    End If

                ' Contacts likewise uses the Added text whatever the transaction type.
                Case mgrDbCommon.genmTable.Contacts
                    strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedContact, "", "", "")

                Case mgrDbCommon.genmTable.MemorizedTransactions
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedMemorizedTransaction, "", "", "")
                    Else
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedMemorizedTransaction, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.OptionalMandatoryInventoryAdjustments
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedOptionalMandatoryInventoryAdjustments, "", "", "")
                    Else
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedOptionalMandatoryInventoryAdjustments, "", "", "")
                    End If
                Case mgrDbCommon.genmTable.Transactions
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedTransaction, "", "", "")
                    Else
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedTransaction, "", "", "")
                    End If

                Case mgrDbCommon.genmTable.T1163Codes
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedT1163Code, "", "", "")
                    Else
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedT1163Code, "", "", "")
                    End If

                Case mgrDbCommon.genmTable.T2042Codes
                    If TransactionType = mgrGXStatic.genmSyncTransactionType.Insert Then
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.AddedT2042Code, "", "", "")
                    Else
                        strReportLine = utlMsg.GetString(utlMsgBase.SyncronizationLog.UpdatedT2042Code, "", "", "")
                    End If

            End Select

            ' The object text always follows one space, even when the label is empty; a Nothing
            ' ObjectString adds nothing because & treats Nothing as empty. Example: a Transactions
            ' insert with object "Fuel" gives the added-transaction text, a space, then "Fuel".
            strReportLine &= " " & mstrObjectString
            If mstrErrorMessage <> String.Empty Then
                ' The error goes on a new line after the localized error label and a space. An
                ' empty or Nothing ErrorMessage adds no line.
                strReportLine &= vbCrLf & utlMsg.GetString(utlMsgBase.AccountantSync.RptError, "", "", "") & " " & mstrErrorMessage
            End If

            ' The built text is not stored, so every read rebuilds it from the current fields and
            ' message texts.
            Return strReportLine
        End Get
    End Property
    ' -----------------------------------------------------------------
    Public Function IsValidForInsert() As Boolean
        ' Insert validation is only the general field check.
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If

        Return True
    End Function
    ' -----------------------------------------------------------------
    Public Function IsValidForUpdate() As Boolean
        ' Update validation is the same single general check as insert.
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If

        Return True
    End Function
    ' -----------------------------------------------------------------
    Public Function IsValidForDelete() As Boolean
        ' Delete checks only that a record with this SequenceID exists.
        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return True
    End Function
    ' -----------------------------------------------------------------
    Friend Enum menmFields As Int32
        ''' <summary>
        ''' Each member is passed to glbError.SetError as the identifier of the failing field,
        ''' together with the field name.
        ''' </summary>
        SequenceID = 632
        BatchID = 633
        RowID = 634
        DBTableID = 635
        TransactionType = 636
    End Enum
    ' -----------------------------------------------------------------
End Class
End Namespace
