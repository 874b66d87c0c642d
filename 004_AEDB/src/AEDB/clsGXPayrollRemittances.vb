' Holds one payroll remittance record and checks it before it is inserted, updated or deleted. The
' property setters normalise input: strings are trimmed, Nothing becomes an empty string, and the
' HSF rate is rounded to five places. IsValidForInsert and IsValidForUpdate both run
' IsValidForInsertUpdateGen, which checks fields in declaration order and stops at the first
' failure after passing an error code and field number to glbError.SetError. IsValidForDelete runs
' IsValidForDeleteGen, which asks the providers whether the record exists and whether pay cheques
' or cheque details still refer to it. A False result carries no reason itself; the reason is
' whatever was last passed to glbError.
Namespace AEDB
Friend Class clsGXPayrollRemittances
#Region " Internal consts & statics "
    ''' <summary>
    ''' Bounds for IsValidForInsertUpdateGen, which rejects a number outside 1 to 99999999
    ''' inclusive.
    ''' </summary>
    Friend Const mcintPayrollRemittanceNumberMinValue As Integer = 1
    Friend Const mcintPayrollRemittanceNumberMaxValue As Integer = 99999999

    ''' <summary>
    ''' The HSF rate must lie between 0 and 0.9999 inclusive, so 0.99995 fails while 0.9999 passes.
    ''' </summary>
    Friend Const mcdecHSFRateMinValue = 0D
    Friend Const mcdecHSFRateMaxValue = 0.9999D
#End Region

#Region " Fields "
    '  Row ID
    Protected mstrRowID As String = String.Empty
    '  Payroll Remittance ID 
    Protected mstrPayrollRemittanceID As String = String.Empty
    '  Payroll Remittance Number 
    Protected mintPayrollRemittanceNumber As Integer
    '  Start date 
    Protected mdtmStartDate As Date = Nothing
    '  Stop date 
    Protected mdtmStopDate As Date = Nothing
    '  Remittance type 
    Protected mintRemittanceType As Integer
    '  HSF Rate 
    Protected mdecHSFRate As Decimal
    '  Transaction ID
    Protected mstrTransactionID As String = String.Empty

    '  Field numbers 
    Friend Enum menmFields
        '  Row ID
        RowID = 520
        '  Payroll Remittance ID 
        PayrollRemittanceID
        '  Payroll Remittance Number 
        PayrollRemittanceNumber
        '  Start date 
        StartDate
        '  Stop date 
        StopDate
        '  Remittance type 
        RemittanceType
        '  HSF Rate 
        HSFRate
        '  Transaction ID
        TransactionID
    End Enum
#End Region

#Region " Property procedures "
    ' Property procedures

    '  Row ID
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal strRowID As String)
            ' Storing Nothing as an empty string lets the Len checks and String.Empty comparisons
            ' in validation treat an absent ID as empty; other values are trimmed, so " abc " is
            ' stored as "abc".
            If strRowID Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strRowID.Trim
            End If
        End Set
    End Property

    '  Payroll Remittance ID 
    Public Property PayrollRemittanceID() As String
        Get
            Return mstrPayrollRemittanceID
        End Get
        Set(ByVal strPayrollRemittanceID As String)
            If strPayrollRemittanceID Is Nothing Then
                mstrPayrollRemittanceID = String.Empty
            Else
                mstrPayrollRemittanceID = strPayrollRemittanceID.Trim
            End If
        End Set
    End Property

    '  Payroll Remittance Number 
    Public Property PayrollRemittanceNumber() As Integer
        Get
            Return mintPayrollRemittanceNumber
        End Get
        Set(ByVal intPayrollRemittanceNumber As Integer)
            mintPayrollRemittanceNumber = intPayrollRemittanceNumber
        End Set
    End Property

    '  Start date 
    Public Property StartDate() As Date
        Get
            Return mdtmStartDate
        End Get
        Set(ByVal dtmStartDate As Date)
            mdtmStartDate = dtmStartDate
        End Set
    End Property

    '  Stop date 
    Public Property StopDate() As Date
        Get
            Return mdtmStopDate
        End Get
        Set(ByVal dtmStopDate As Date)
            mdtmStopDate = dtmStopDate
        End Set
    End Property

    '  Remittance type 
    Public Property RemittanceType() As Integer
        Get
            Return mintRemittanceType
        End Get
        Set(ByVal intRemittanceType As Integer)
            mintRemittanceType = intRemittanceType
        End Set
    End Property

    '  HSF Rate 
    Public Property HSFRate() As Decimal
        Get
            Return mdecHSFRate
        End Get
        Set(ByVal decHSFRate As Decimal)
            ' Math.Round with no mode argument rounds halves to even, so 0.123455 becomes 0.12346
            ' and 0.123445 becomes 0.12344.
            mdecHSFRate = Math.Round(decHSFRate, 5)
        End Set
    End Property

    '  Transaction ID
    Public Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal strTransactionID As String)
            If strTransactionID Is Nothing Then
                mstrTransactionID = String.Empty
            Else
                mstrTransactionID = strTransactionID.Trim
            End If
        End Set
    End Property

#End Region

#Region " Valid methods "
    ' IsValidFor... methods

    ' IsValidForInsertUpdateGen
    Public Function IsValidForInsertUpdateGen() As Boolean

        '  Row ID
        If CBool(Len(mstrRowID) <> 0) And CBool(Len(mstrRowID) <> 36) Then
            ' ID fields may be empty or exactly 36 characters long; a 35- or 37-character value
            ' fails with error 4754.
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        '  Payroll Remittance ID 
        If CBool(Len(mstrPayrollRemittanceID) <> 0) And CBool(Len(mstrPayrollRemittanceID) <> 36) Then
            glbError.SetError(4754, menmFields.PayrollRemittanceID, "PayrollRemittanceID", "", "")
            Return False
        End If

        '  Payroll Remittance Number 
        If (mintPayrollRemittanceNumber < mcintPayrollRemittanceNumberMinValue) Or (mintPayrollRemittanceNumber > mcintPayrollRemittanceNumberMaxValue) Then
            ' Error 4752 receives the minimum and maximum as text so the message can show the
            ' allowed range.
            glbError.SetError(4752, menmFields.PayrollRemittanceNumber, "PayrollRemittanceNumber", mcintPayrollRemittanceNumberMinValue.ToString, mcintPayrollRemittanceNumberMaxValue.ToString)
            Return False
        End If

        '  Start date 
        If mdtmStartDate < #1/1/1900# Then
            ' An unset Date holds 1/1/0001, so a date that was never assigned fails here with
            ' error 3362; nothing compares StopDate with StartDate, so a stop before the start
            ' passes.
            glbError.SetError(3362, menmFields.StartDate, "StartDate", "", "")
            Return False
        End If

        '  Stop date 
        If mdtmStopDate < #1/1/1900# Then
            glbError.SetError(3362, menmFields.StopDate, "StopDate", "", "")
            Return False
        End If

        '  Remittance type 
        If Not (StExists(genmIStatic.PayrollRemittanceType, mintRemittanceType)) Then
            ' The type must be one of the values StExists accepts for PayrollRemittanceType; the
            ' default 0 passes only if that list contains 0.
            glbError.SetError(3029, menmFields.RemittanceType, "RemittanceType", "", "")
            Return False
        End If

        '  HSF Rate 
        If (mdecHSFRate < mcdecHSFRateMinValue) Or (mdecHSFRate > mcdecHSFRateMaxValue) Then
            glbError.SetError(4752, menmFields.HSFRate, "HSFRate", mcdecHSFRateMinValue.ToString, mcdecHSFRateMaxValue.ToString)
            Return False
        End If

        '  Transaction ID
        If CBool(Len(mstrTransactionID) <> 0) And CBool(Len(mstrTransactionID) <> 36) Then
            glbError.SetError(4754, menmFields.TransactionID, "TransactionID", "", "")
            Return False
        End If
        ' The parent lookup runs only for a non-empty ID, which has already passed the
        ' 36-character check above; an empty TransactionID is allowed and means there is no
        ' parent.
        If mstrTransactionID <> String.Empty Then
            '  Foreign key
            If GetTransaction() Is Nothing Then
                glbError.SetError(3018, menmFields.TransactionID, "TransactionID", "", "")
                Return False
            End If
        End If

        ' Reaching here means every check passed, and no error was set during this call.
        Return True

    End Function

    ' Delete
    Protected Function IsValidForDeleteGen() As Boolean

        ' A record that cannot be found gives error 3017 with no field number, and the reference
        ' checks below are not reached.
        If Not prvGXPayrollRemittances.Exists(mstrPayrollRemittanceID) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        ' Deletion is refused while any pay cheque refers to this ID through its WCB payroll
        ' remittance column; cheques are checked before cheque details, so when both refer to it,
        ' the error names the cheque table.
        If prvGXPayCheques.CountByWCBPayrollRemittanceID(mstrPayrollRemittanceID) > 0 Then
            ' Error 3016 receives the description of the referencing table rather than a field
            ' name.
            glbError.SetError(3016, menmFields.PayrollRemittanceID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayCheques), "", "")
            Return False
        End If

        If prvGXPayChequeDetails.CountByPayrollRemittanceID(mstrPayrollRemittanceID) > 0 Then
            glbError.SetError(3016, menmFields.PayrollRemittanceID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayChequeDetails), "", "")
            Return False
        End If

        Return True


    End Function
#End Region

#Region " Get parent objects "
    ' Get parent objects
    Public Function GetTransaction() As clsGXTransactions
        ' An empty ID returns Nothing without a provider call; otherwise the result of GetByKey is
        ' returned, and IsValidForInsertUpdateGen treats Nothing as a missing parent.
        If mstrTransactionID = String.Empty Then
            Return Nothing
        Else
            Return prvGXTransactions.GetByKey(mstrTransactionID)
        End If
    End Function

#End Region

#Region " Others "
    ' Others

    Public Function GetListKey() As String
        ' The payroll remittance ID serves as the key in lists of these records.
        Return mstrPayrollRemittanceID
    End Function

    Public Function Clone() As clsGXPayrollRemittances
        ' MemberwiseClone makes a shallow copy; every field is a string, date or number, so the
        ' copy and the original share no mutable state.
        Return CType(MemberwiseClone(), clsGXPayrollRemittances)
    End Function

#End Region

#Region " Constructors "
    'Constructors
    Public Sub New(ByVal intPayrollRemittanceNumber As Integer, ByVal dtmStartDate As Date, ByVal dtmStopDate As Date, ByVal intRemittanceType As Integer, ByVal decHSFRate As Decimal, ByVal strTransactionID As String)

        MyBase.New()

        ' Fields are assigned directly, so the setters' trimming, Nothing-to-empty conversion and
        ' rate rounding are not applied to these arguments.
        mintPayrollRemittanceNumber = intPayrollRemittanceNumber
        mdtmStartDate = dtmStartDate
        mdtmStopDate = dtmStopDate
        mintRemittanceType = intRemittanceType
        mdecHSFRate = decHSFRate
        mstrTransactionID = strTransactionID

    End Sub

    ''' <summary>
    ''' Leaves the IDs empty, the number at 0 and both dates at 1/1/0001, so validation fails on the
    ''' number until the properties are set.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub

#End Region

#Region " Validation only methods "

    Public Function IsValidForInsert() As Boolean

        ' Insert and update apply the same rules; both delegate to IsValidForInsertUpdateGen.
        If Not IsValidForInsertUpdateGen() Then Return False
        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then Return False
        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        ' Delete validation uses only the stored PayrollRemittanceID; the other fields are not
        ' checked.
        If Not IsValidForDeleteGen() Then Return False
        Return True

    End Function
#End Region

End Class
End Namespace
