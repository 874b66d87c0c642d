''' <summary>
''' Drill-down requests raised from C1FlexGrid cells: DrillDownEventArgs pairs a cell's row and
''' column with a clsDrillDown object describing which report to open and with what keys.
''' clsDrillDown is an abstract base whose Action property names the report type, and each subclass
''' returns a fixed Action value and carries that report's keys. A handler can select on Action and
''' then cast to the matching subclass to read its keys. The two general-ledger variants inherit the
''' account number and add date bounds. Every field is assigned in a constructor and exposed through
''' a read-only property.
''' </summary>
Friend Class DrillDownEventArgs
    Inherits C1.Win.C1FlexGrid.RowColEventArgs

    Protected mobjDrillDown As clsDrillDown

    Public ReadOnly Property DrillDown() As clsDrillDown
        Get
            Return mobjDrillDown
        End Get
    End Property

    ''' <summary>
    ''' Row and column go to RowColEventArgs, and the drill-down object is stored as given with no
    ''' Nothing check, so a handler reading DrillDown must be ready for Nothing.
    ''' </summary>
    Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal objDrillDown As clsDrillDown)
        MyBase.New(row, col)
        mobjDrillDown = objDrillDown
    End Sub
End Class

Friend MustInherit Class clsDrillDown

    ''' <summary>
    ''' A protected constructor means instances come only from subclasses, each of which fixes its
    ''' own Action.
    ''' </summary>
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Every subclass overrides this with a constant enum member, so the value depends on the
    ''' runtime type and not on the keys stored.
    ''' </summary>
    Public MustOverride ReadOnly Property Action() As glbConstants.genmDrilldownReportType

End Class

Friend Class clsDrillDownTransaction
    Inherits clsDrillDown

    Protected mintAuditNumber As Integer

    Public ReadOnly Property AuditNumber() As Integer
        Get
            Return mintAuditNumber
        End Get
    End Property

    Public Overrides ReadOnly Property Action() As glbConstants.genmDrilldownReportType
        Get
            Return glbConstants.genmDrilldownReportType.TransDetail
        End Get
    End Property

    ''' <summary>
    ''' The audit number is stored unchanged, so zero or negative values pass through to whatever
    ''' report consumes it.
    ''' </summary>
    Public Sub New(ByVal intAuditNumber As Integer)
        mintAuditNumber = intAuditNumber
    End Sub
End Class

Friend Class clsDrillDownTransactionByCCA
    Inherits clsDrillDown

    Protected mstrFiscalYearID As String
    Protected mstrCCAScheduleID As String
    Protected mstrTransDetailType As String

    Public ReadOnly Property FiscalYearID() As String
        Get
            Return mstrFiscalYearID
        End Get
    End Property
    Public ReadOnly Property CCAScheduleID() As String
        Get
            Return mstrCCAScheduleID
        End Get
    End Property
    Public ReadOnly Property TransDetailType() As String
        Get
            Return mstrTransDetailType
        End Get
    End Property


    Public Overrides ReadOnly Property Action() As glbConstants.genmDrilldownReportType
        Get
            Return glbConstants.genmDrilldownReportType.TransDetailByCCA
        End Get
    End Property

    ''' <summary>
    ''' The three keys are strings kept exactly as passed, with no trimming or validation, so empty
    ''' strings or Nothing reach the report unchanged.
    ''' </summary>
    Public Sub New(ByVal strFiscalYearID As String, ByVal strCCAScheduleID As String, ByVal strTransDetailType As String)
        mstrFiscalYearID = strFiscalYearID
        mstrCCAScheduleID = strCCAScheduleID
        mstrTransDetailType = strTransDetailType
    End Sub
End Class

Friend Class clsDrillDownGeneralLedger
    Inherits clsDrillDown

    Protected mintAccountNumber As Integer

    Public ReadOnly Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
    End Property

    Public Overrides ReadOnly Property Action() As glbConstants.genmDrilldownReportType
        Get
            Return glbConstants.genmDrilldownReportType.GL
        End Get
    End Property

    Public Sub New(ByVal intAccountNumber As Integer)
        mintAccountNumber = intAccountNumber
    End Sub
End Class

''' <summary>
''' Because this derives from clsDrillDownGeneralLedger, a TypeOf test for the base class also
''' matches it, so Action (GLByDate rather than GL) is what tells the two apart.
''' </summary>
Friend Class clsDrillDownGeneralLedgerWithAsAtDate
    Inherits clsDrillDownGeneralLedger

    Protected mdteAsAt As Date

    Public ReadOnly Property AsAtDate() As Date
        Get
            Return mdteAsAt
        End Get
    End Property

    Public Overrides ReadOnly Property Action() As glbConstants.genmDrilldownReportType
        Get
            Return glbConstants.genmDrilldownReportType.GLByDate
        End Get
    End Property

    Public Sub New(ByVal intAccountNumber As Integer, ByVal dteAsAt As Date)
        ' MyBase.New stores the account number in the inherited mintAccountNumber, so
        ' AccountNumber works here without its own field.
        MyBase.New(intAccountNumber)
        mdteAsAt = dteAsAt
    End Sub
End Class

Friend Class clsDrillDownGeneralLedgerWithMinMaxDate
    Inherits clsDrillDownGeneralLedger

    Protected mdteMinDate As Date
    Protected mdteMaxDate As Date

    Public ReadOnly Property MinDate() As Date
        Get
            Return mdteMinDate
        End Get
    End Property
    Public ReadOnly Property MaxDate() As Date
        Get
            Return mdteMaxDate
        End Get
    End Property

    Public Overrides ReadOnly Property Action() As glbConstants.genmDrilldownReportType
        Get
            Return glbConstants.genmDrilldownReportType.GLByMinMaxDate
        End Get
    End Property

    ''' <summary>
    ''' The two dates are stored as given, with nothing enforcing that dteMinDate is on or before
    ''' dteMaxDate.
    ''' </summary>
    Public Sub New(ByVal intAccountNumber As Integer, ByVal dteMinDate As Date, ByVal dteMaxDate As Date)
        MyBase.New(intAccountNumber)
        mdteMinDate = dteMinDate
        mdteMaxDate = dteMaxDate
    End Sub
End Class


Friend Class clsDrillDownCapitalAssets
    Inherits clsDrillDown

    Protected mstrClassNumber As String

    Public ReadOnly Property ClassNumber() As String
        Get
            Return mstrClassNumber
        End Get
    End Property

    Public Overrides ReadOnly Property Action() As glbConstants.genmDrilldownReportType
        Get
            Return glbConstants.genmDrilldownReportType.CapitalAssets
        End Get
    End Property

    ''' <summary>
    ''' The class number is kept as a string, not parsed, so its format is passed through as given.
    ''' </summary>
    Public Sub New(ByVal strClassNumber As String)
        mstrClassNumber = strClassNumber
    End Sub
End Class

Friend Class clsDrillDownPayCheque
    Inherits clsDrillDown

    Protected mstrTransactionID As String

    Public ReadOnly Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
    End Property

    Public Overrides ReadOnly Property Action() As glbConstants.genmDrilldownReportType
        Get
            Return glbConstants.genmDrilldownReportType.PayCheque
        End Get
    End Property

    ''' <summary>
    ''' The transaction ID is a string here, unlike the integer audit number used by
    ''' clsDrillDownTransaction.
    ''' </summary>
    Public Sub New(ByVal strTransactionID As String)
        mstrTransactionID = strTransactionID
    End Sub
End Class
