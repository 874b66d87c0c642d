''' <summary>
''' Represents one payroll remittance record whose properties normalise input as it arrives: strings
''' are trimmed with Nothing turned into empty, and the rate is rounded. The validation functions
''' then check the held values before a save or delete. IsValidForInsert and IsValidForUpdate both
''' defer to IsValidForInsertUpdateGen, and IsValidForDelete defers to IsValidForDeleteGen. Each
''' check records an error through glbError.SetError and returns False at the first rule broken, so
''' one call reports at most one error. The transaction link and the delete rules read stored data
''' through the prv providers, so validation results depend on the database as well as on the
''' object.
''' </summary>
Friend Class clsGXPayrollRemittances
    Protected mstrRowID As String = String.Empty
    Protected mstrPayrollRemittanceID As String = String.Empty
    Protected mintPayrollRemittanceNumber As Integer
    Protected mdtmStartDate As Date = Nothing
    Protected mdtmStopDate As Date = Nothing
    Protected mintRemittanceType As Integer
    Protected mdecHSFRate As Decimal
    Protected mstrTransactionID As String = String.Empty

    ''' <summary>
    ''' Field numbers passed as the second argument of the validation errors; for example, a bad
    ''' StartDate is reported with 520, which matches StartDate here.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 517
        PayrollRemittanceID = 518
        PayrollRemittanceNumber = 519
        StartDate = 520
        StopDate = 521
        RemittanceType = 522
        HSFRate = 523
        TransactionID = 524
    End Enum

#Region " Implementing mdlDBInfoBase "

#Region " Exists, KeyExists, GetListKeys "

#Region " IsValidForInsert, IsValidForUpdate, IsValidForDelete "

    ''' <summary>
    ''' Insert and update apply identical rules through the shared check, and a False result leaves
    ''' the caller to read the error it already recorded.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If IsValidForInsertUpdateGen() = False Then
            'An error was already set by IsValidForInsertUpdateGen()
            Return False
        End If

        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean

        If IsValidForInsertUpdateGen() = False Then
            'An error was already set by IsValidForInsertUpdateGen()
            Return False
        End If

        Return True
    End Function

    Public Function IsValidForDelete() As Boolean

        If IsValidForDeleteGen() = False Then
            'An error was already set by IsValidForDeleteGen()
            Return False
        End If

        Return True
    End Function

#End Region

#Region " Object Fields Properties "

    ''' <summary>
    ''' T119-b - Properties de la classe clsPayrollRemittances
    ''' </summary>
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes an empty string so that the length checks and comparisons in
            ' validation never see Nothing; other values are trimmed, so " x " is stored as "x".
            If Value Is Nothing Then
                mstrRowID = String.Empty
                Exit Property
            End If
            mstrRowID = Value.Trim
        End Set
    End Property

    Public Property PayrollRemittanceID() As String
        Get
            Return mstrPayrollRemittanceID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPayrollRemittanceID = String.Empty
                Exit Property
            End If
            mstrPayrollRemittanceID = Value.Trim
        End Set
    End Property

    Public Property PayrollRemittanceNumber() As Integer
        Get
            Return mintPayrollRemittanceNumber
        End Get
        Set(ByVal Value As Integer)
            mintPayrollRemittanceNumber = Value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return mdtmStartDate
        End Get
        Set(ByVal Value As Date)
            mdtmStartDate = Value
        End Set
    End Property

    Public Property StopDate() As Date
        Get
            Return mdtmStopDate
        End Get
        Set(ByVal Value As Date)
            mdtmStopDate = Value
        End Set
    End Property

    Public Property RemittanceType() As Integer
        Get
            Return mintRemittanceType
        End Get
        Set(ByVal Value As Integer)
            mintRemittanceType = Value
        End Set
    End Property

    Public Property HSFRate() As Decimal
        Get
            Return mdecHSFRate
        End Get
        Set(ByVal Value As Decimal)
            ' Rounded to 5 decimals with Math.Round's default banker's rounding: 0.000015 and
            ' 0.000025 both become 0.00002. A value such as 0.99995 survives rounding and is then
            ' rejected by validation as above 0.9999.
            mdecHSFRate = Math.Round(Value, 5)
        End Set
    End Property

    Public Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTransactionID = String.Empty
                Exit Property
            End If
            mstrTransactionID = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Inclusive ranges checked in IsValidForInsertUpdateGen, and also passed as text into the
    ''' range error so the message can show the limits.
    ''' </summary>
    Friend Const mcintPayrollRemittanceNumberMinValue As Integer = 1
    Friend Const mcintPayrollRemittanceNumberMaxValue As Integer = 99999999
    Friend Const mcdecHSFRateMinValue As Decimal = 0D
    Friend Const mcdecHSFRateMaxValue As Decimal = 0.9999D
#End Region

#Region " Validate Functions "

    Public Function IsValidForInsertUpdateGen() As Boolean

        ' Key strings may be empty (not yet assigned) or exactly 36 characters long; any other
        ' length, such as 32, fails.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            Call glbError.SetError(-1175107497, 517, "RowID")
            Return False
        End If
        If Len(mstrPayrollRemittanceID) <> 0 And Len(mstrPayrollRemittanceID) <> 36 Then
            Call glbError.SetError(-1175107497, 518, "PayrollRemittanceID")
            Return False
        End If
        ' The range is 1 to 99999999 inclusive, so a number that was never set (0) fails here.
        If mintPayrollRemittanceNumber < mcintPayrollRemittanceNumberMinValue _
            Or mintPayrollRemittanceNumber > mcintPayrollRemittanceNumberMaxValue Then
            Call glbError.SetError(-272612277, 519, "PayrollRemittanceNumber", _
                mcintPayrollRemittanceNumberMinValue.ToString, mcintPayrollRemittanceNumberMaxValue.ToString)
            Return False
        End If
        ' A Date left at Nothing is 1 January of year 1, so an unset start or stop date fails this
        ' check; no ordering between start and stop is checked.
        If mdtmStartDate < #1/1/1900# Then
            Call glbError.SetError(-336118012, 520, "StartDate")
            Return False
        End If
        If mdtmStopDate < #1/1/1900# Then
            Call glbError.SetError(-336118012, 521, "StopDate")
            Return False
        End If
        ' RemittanceType must be a code present in the static PayrollRemittanceType list.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.PayrollRemittanceType, mintRemittanceType) Then
            Call glbError.SetError(-1443298289, 522, "RemittanceType")
            Return False
        End If
        If mdecHSFRate < mcdecHSFRateMinValue Or mdecHSFRate > mcdecHSFRateMaxValue Then
            Call glbError.SetError(-272612277, 523, "HSFRate", mcdecHSFRateMinValue.ToString, mcdecHSFRateMaxValue.ToString)
            Return False
        End If

        If Len(mstrTransactionID) <> 0 And Len(mstrTransactionID) <> 36 Then
            Call glbError.SetError(-1175107497, 524, "TransactionID")
            Return False
        End If
        ' This runs only after the length check has passed. A 36-character ID that GetTransaction
        ' cannot find is rejected here, and an empty ID skips the lookup.
        If mstrTransactionID <> String.Empty _
            AndAlso GetTransaction() Is Nothing Then
            Call glbError.SetError(888933933, 524, "TransactionID")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Both stored-data checks key on PayrollRemittanceID, so it must already be populated;
    ''' existence is tested first, so a missing record reports that error rather than an in-use one.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        'Object must exist to be deleted

        If prvGXPayrollRemittances.Exists(mstrPayrollRemittanceID) = False Then
            Call glbError.SetError(-1498521962)
            Return False
        End If

        'Object must not be in use

        If prvGXPayCheques.CountByWCBPayrollRemittanceID(mstrPayrollRemittanceID) > 0 Then
            ' The in-use error carries field 518 and the description of the referencing table,
            ' PayCheques here or PayChequeDetails below, so the message names the table that still
            ' refers to the remittance.
            Call glbError.SetError(-505307653, 518, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayCheques))
            Return False
        End If

        If prvGXPayChequeDetails.CountByPayrollRemittanceID(mstrPayrollRemittanceID) > 0 Then
            Call glbError.SetError(-505307653, 518, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayChequeDetails))
            Return False
        End If

        Return True
    End Function

#End Region

#Region " Other public functions "

    ''' <summary>
    ''' An empty ID returns Nothing without a lookup; any other ID returns whatever
    ''' prvGXTransactions.GetByKey yields for it.
    ''' </summary>
    Public Function GetTransaction() As clsGXTransactions
        If mstrTransactionID = String.Empty Then
            Return Nothing
        Else
            Return prvGXTransactions.GetByKey(mstrTransactionID)
        End If
    End Function

    Public Function GetListKey() As String
        Return mstrPayrollRemittanceID
    End Function

    Public Function Clone() As clsGXPayrollRemittances
        ' MemberwiseClone copies every field, and all fields are value types or immutable strings,
        ' so changing the copy's properties never alters the original.
        Return CType(Me.MemberwiseClone, clsGXPayrollRemittances)
    End Function

#End Region

#End Region

#End Region


#Region " Constructors "

    ''' <summary>
    ''' Fields are assigned directly, bypassing the setters: strings are not trimmed, Nothing is not
    ''' replaced and the rate is not rounded. RowID and PayrollRemittanceID stay empty until they
    ''' are set.
    ''' </summary>
    Public Sub New(ByVal intPayrollRemittanceNumber As Integer, _
                   ByVal dtmStartDate As Date, ByVal dtmStopDate As Date, _
                   ByVal intRemittanceType As Integer, ByVal decHSFRate As Decimal, _
                   ByVal strTransactionID As String)

        mintPayrollRemittanceNumber = intPayrollRemittanceNumber
        mdtmStartDate = dtmStartDate
        mdtmStopDate = dtmStopDate
        mintRemittanceType = intRemittanceType
        mdecHSFRate = decHSFRate
        mstrTransactionID = strTransactionID

    End Sub

    ''' <summary>
    ''' Leaves every field at its initializer (empty strings, zero numbers and Nothing dates), which
    ''' fail validation until the number, dates and type are set.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

End Class
