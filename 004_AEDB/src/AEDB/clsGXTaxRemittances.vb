' Holds one TaxRemittances record and checks it before it is inserted, updated or deleted. Each
' check that fails records a message through glbError.SetError and returns False, so callers read
' the reason from glbError rather than from the return value. Insert/update checks cover the shape
' of key values, value ranges, the RemittanceType static list and the parent transaction. Delete
' checks ask prvGXTaxRemittances and prvGXTransactionDetails for the record's current state.
' GetTransaction is shared by validation and callers, and GetListKey and Clone support list
' display and editing copies.
Namespace AEDB
Friend Class clsGXTaxRemittances
    '
    ' Mapped to the TaxRemittances table
    '

#Region " Constants "
    ''' <summary>
    ''' Inclusive bounds for TaxRemittanceNumber. They are also passed as text into the range error,
    ''' so the message shows 1 and 99999999.
    ''' </summary>
    Friend Const mcintTaxRemittanceNumberMinValue As Integer = 1
    Friend Const mcintTaxRemittanceNumberMaxValue As Integer = 99999999
#End Region

#Region " Enums "
    ''' <summary>
    ''' Each member is passed to glbError.SetError as the field identifier, next to the field's name
    ''' as text.
    ''' </summary>
    Friend Enum menmFields
        RowID = 778
        TaxRemittanceID = 779
        TaxRemittanceNumber = 780
        StartDate = 781
        StopDate = 782
        RemittanceType = 783
        TransactionID = 784
    End Enum
#End Region


#Region " Private Variables "
    Protected mstrRowID As String = String.Empty
    Protected mstrTaxRemittanceID As String = String.Empty
    Protected mintTaxRemittanceNumber As Integer
    ''' <summary>
    ''' Nothing for a Date is its minimum value, so a StartDate or StopDate that was never set falls
    ''' below the 1900 floor and fails validation.
    ''' </summary>
    Protected mdtmStartDate As Date = Nothing
    Protected mdtmStopDate As Date = Nothing
    Protected mintRemittanceType As Integer
    Protected mstrTransactionID As String = String.Empty
#End Region

#Region " Property Routines "
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal strNewValue As String)
            ' Nothing is stored as an empty string and other values are trimmed, so the blank and
            ' 36-character checks later see the trimmed text.
            If strNewValue Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strNewValue.Trim
            End If
        End Set
    End Property
    Public Property TaxRemittanceID() As String
        Get
            Return mstrTaxRemittanceID
        End Get
        Set(ByVal strNewValue As String)
            If strNewValue Is Nothing Then
                mstrTaxRemittanceID = String.Empty
            Else
                mstrTaxRemittanceID = strNewValue.Trim
            End If
        End Set
    End Property
    Public Property TaxRemittanceNumber() As Integer
        Get
            Return mintTaxRemittanceNumber
        End Get
        Set(ByVal intNewValue As Integer)
            mintTaxRemittanceNumber = intNewValue
        End Set
    End Property
    Public Property StartDate() As Date
        Get
            Return mdtmStartDate
        End Get
        Set(ByVal dtmNewValue As Date)
            mdtmStartDate = dtmNewValue
        End Set
    End Property
    Public Property StopDate() As Date
        Get
            Return mdtmStopDate
        End Get
        Set(ByVal dtmNewValue As Date)
            mdtmStopDate = dtmNewValue
        End Set
    End Property
    Public Property RemittanceType() As Integer
        Get
            Return mintRemittanceType
        End Get
        Set(ByVal intNewValue As Integer)
            mintRemittanceType = intNewValue
        End Set
    End Property
    Public Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal strNewValue As String)
            If strNewValue Is Nothing Then
                mstrTransactionID = String.Empty
            Else
                mstrTransactionID = strNewValue.Trim
            End If
        End Set
    End Property
#End Region


#Region " New / Clone "
    ''' <summary>
    ''' Fields are assigned directly, so the property setters' trimming and Nothing handling do not
    ''' apply to strTransactionID here.
    ''' </summary>
    Public Sub New(ByVal intTaxRemittanceNumber As Integer, ByVal dtmStartDate As Date, ByVal dtmStopDate As Date, ByVal intRemittanceType As Integer, ByVal strTransactionID As String)

        mintTaxRemittanceNumber = intTaxRemittanceNumber
        mdtmStartDate = dtmStartDate
        mdtmStopDate = dtmStopDate
        mintRemittanceType = intRemittanceType
        mstrTransactionID = strTransactionID

    End Sub

    ''' <summary>
    ''' With no arguments every number is 0 and every date is its minimum, so
    ''' IsValidForInsertUpdateGen fails until these are set.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

#Region " Validation "
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, so only one error is recorded per
    ''' call.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' RowID optional, must be 36 long if not blank
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        ' TaxRemittanceID optional, must be 36 long if not blank
        If Len(mstrTaxRemittanceID) <> 0 And Len(mstrTaxRemittanceID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TaxRemittanceID, "TaxRemittanceID", "", "")
            Return False
        End If

        ' TaxRemittanceNumber must be between min and max
        If mintTaxRemittanceNumber < mcintTaxRemittanceNumberMinValue Or mintTaxRemittanceNumber > mcintTaxRemittanceNumberMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.TaxRemittanceNumber, "TaxRemittanceNumber", mcintTaxRemittanceNumberMinValue.ToString, mcintTaxRemittanceNumberMaxValue.ToString)
            Return False
        End If

        ' StartDate must not be before the lowest date
        If mdtmStartDate < #1/1/1900# Then
            glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.StartDate, "StartDate", "", "")
            Return False
        End If

        ' StopDate must not be before the lowest date
        If mdtmStopDate < #1/1/1900# Then
            glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.StopDate, "StopDate", "", "")
            Return False
        End If

        ' RemittanceType must exist
        If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.TaxRemittanceType, mintRemittanceType) Then
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.RemittanceType, "RemittanceType", "", "")
            Return False
        End If

        ' TransactionID optional, must be 36 long if not blank
        If Len(mstrTransactionID) <> 0 And Len(mstrTransactionID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TransactionID, "TransactionID", "", "")
            Return False
        End If

        ' TransactionID optional, but must exist if supplied
        If mstrTransactionID <> String.Empty Then
            If GetTransaction() Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.TransactionID, "TransactionID", "", "")
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Existence is checked before references, so a missing record reports DatagenNew.RecordToDeleteDoesNotExist rather
    ''' than DatagenNew.UsedByAnotherTable.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' Must still exist
        If Not prvGXTaxRemittances.Exists(mstrTaxRemittanceID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        ' Must not be referred to by TransactionDetails
        If prvGXTransactionDetails.CountByPSTRemittanceID(mstrTaxRemittanceID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TaxRemittanceID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
            Return False
        End If
        If prvGXTransactionDetails.CountByGSTRemittanceID(mstrTaxRemittanceID) > 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.TaxRemittanceID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
            Return False
        End If

        Return True

    End Function

#End Region

#Region " Parent Routines "
    ''' <summary>
    ''' Returns Nothing without a lookup when TransactionID is blank. Otherwise it returns whatever
    ''' prvGXTransactions.GetByKey finds, and validation treats Nothing as a missing parent.
    ''' </summary>
    Public Function GetTransaction() As clsGXTransactions
        ' TransactionID supplied?
        If mstrTransactionID = String.Empty Then
            Return Nothing
        Else
            ' Return Transaction object
            Return prvGXTransactions.GetByKey(mstrTransactionID)
        End If
    End Function

#End Region

#Region " ListView/TreeView Routines "
    ''' <summary>
    ''' An unset TaxRemittanceID gives an empty key.
    ''' </summary>
    Public Function GetListKey() As String
        ' Return unique identifier
        Return mstrTaxRemittanceID
    End Function
#End Region

#Region " Cloning Routines "
    ''' <summary>
    ''' MemberwiseClone copies each field. Every field is a string, Integer or Date, so changing a
    ''' property on the copy leaves the original as it was.
    ''' </summary>
    Public Function Clone() As clsGXTaxRemittances
        ' Return copy
        Return DirectCast(Me.MemberwiseClone, clsGXTaxRemittances)
    End Function
#End Region

End Class
End Namespace
