' Holds the date window, accrual flag and account selection for a General Ledger report. Each
' constructor works out a start and end date and passes them to Init, which also sets
' opening-balance-only to False and sort-by-date to True, and derives the beginning balance date.
' Account filtering starts as None and is chosen afterwards by calling one of the FilterBy
' methods. Earlier filter values are not cleared, so the start, end and list fields should be read
' according to FilterBy.
Imports System.Collections.Generic

''' <summary>
''' Report Filter object for General Ledger report
''' </summary>
Friend Class clsReportGeneralLedgerFilter
    Private mdteStart, mdteEnd, mdteBeginningBalance As Date
    Private mblnAccrual As Boolean
    Private mblnOpenBalOnly As Boolean
    Private mblnSortByDate As Boolean
    ''' <summary>
    ''' No constructor sets this, so it stays at None (0) until a FilterBy method is called.
    ''' </summary>
    Private mintFilterBy As enmFilterBy
    Public Enum enmFilterBy
        None = 0
        AccountNumber
        AccountRange
        AccountList
    End Enum
    ''' <summary>
    ''' Shared by both AccountNumber mode (start equals end) and AccountRange mode.
    ''' </summary>
    Private mintAccountNumberStart, mintAccountNumberEnd As Integer
    ''' <summary>
    ''' Nothing until FilterByAccountNumberList is called. It keeps the caller's list reference, so
    ''' later changes to that list show through here.
    ''' </summary>
    Private mlstAccountNumbers As List(Of Integer)
    Public ReadOnly Property StartDate() As Date
        Get
            Return mdteStart
        End Get
    End Property
    Public ReadOnly Property EndDate() As Date
        Get
            Return mdteEnd
        End Get
    End Property
    Public ReadOnly Property BeginningBalanceDate() As Date
        Get
            Return mdteBeginningBalance
        End Get
    End Property
    Public ReadOnly Property IsAccrual() As Boolean
        Get
            Return mblnAccrual
        End Get
    End Property
    Public Property IsOpeningBalanceOnly() As Boolean
        Get
            Return mblnOpenBalOnly
        End Get
        Set(ByVal value As Boolean)
            mblnOpenBalOnly = value
        End Set
    End Property
    Public Property IsSortedByDate() As Boolean
        Get
            Return mblnSortByDate
        End Get
        Set(ByVal value As Boolean)
            mblnSortByDate = value
        End Set
    End Property
    Public ReadOnly Property FilterBy() As enmFilterBy
        Get
            Return mintFilterBy
        End Get
    End Property
    Public ReadOnly Property AccountNumberStart() As Integer
        Get
            Return mintAccountNumberStart
        End Get
    End Property
    Public ReadOnly Property AccountNumberEnd() As Integer
        Get
            Return mintAccountNumberEnd
        End Get
    End Property
    Public ReadOnly Property AccountNumberList() As List(Of Integer)
        Get
            Return mlstAccountNumbers
        End Get
    End Property

    Public Sub New(ByVal blnAccrual As Boolean)
        With mgrGXBusinessInformation.Settings().GetCurrentFiscalYear()
            Init(.FiscalYearBegin, .FiscalYearEnd, blnAccrual)
        End With
    End Sub

    Public Sub New(ByVal strFiscalYearID As String, ByVal blnAccrual As Boolean)
        With mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
            Init(.FiscalYearBegin, .FiscalYearEnd, blnAccrual)
        End With
    End Sub
    ''' <summary>
    ''' Covers year-to-date: the start is the beginning of the fiscal year that contains dteAsAt,
    ''' and dteAsAt itself is the end.
    ''' </summary>
    Public Sub New(ByVal dteAsAt As Date, ByVal blnAccrual As Boolean)
        Init(mgrGXFiscalYears.GetFiscalYearByAsAtDate(dteAsAt).FiscalYearBegin, dteAsAt, blnAccrual)
    End Sub

    Public Sub New(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnAccrual As Boolean)
        Init(dteStart, dteEnd, blnAccrual)
    End Sub

    ''' <summary>
    ''' mdteStart must be assigned before GetBeginningBalDate runs, because that call reads it.
    ''' </summary>
    Private Sub Init(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnAccrual As Boolean)
        mdteStart = dteStart
        mdteEnd = dteEnd
        mblnAccrual = blnAccrual
        mblnOpenBalOnly = False
        mblnSortByDate = True
        mdteBeginningBalance = GetBeginningBalDate(mdteStart)
    End Sub

    ''' <summary>
    ''' Normally returns the day before the start date. If that day falls before the earliest fiscal
    ''' year's begin date, it returns the start date instead. For example, a start equal to the
    ''' earliest fiscal year's begin date returns itself, while a start one month later returns the
    ''' day before it.
    ''' </summary>
    Private Function GetBeginningBalDate(ByVal dteStartDate As Date) As Date
        Dim dteBeginningBalance As Date
        'Check to see if fiscal year exists for beginning balance date
        If mgrGXFiscalYears.GetLeastRecentFiscalYear().FiscalYearBegin > dteStartDate.AddDays(-1) Then
            dteBeginningBalance = dteStartDate
        Else
            dteBeginningBalance = dteStartDate.AddDays(-1)
        End If
        Return dteBeginningBalance
    End Function
    ''' <summary>
    ''' A single account is stored as a range of one, with start and end both set to that account.
    ''' </summary>
    Public Sub FilterByAccountNumber(ByVal intAccountNumber As Integer)
        mintFilterBy = enmFilterBy.AccountNumber
        mintAccountNumberStart = intAccountNumber
        mintAccountNumberEnd = intAccountNumber
    End Sub
    Public Sub FilterByAccountNumberRange(ByVal intAccountNumberStart As Integer, ByVal intAccountNumberEnd As Integer)
        mintFilterBy = enmFilterBy.AccountRange
        mintAccountNumberStart = intAccountNumberStart
        mintAccountNumberEnd = intAccountNumberEnd
    End Sub
    ''' <summary>
    ''' Leaves the account start and end from any earlier call untouched.
    ''' </summary>
    Public Sub FilterByAccountNumberList(ByVal lstAccountNumbers As List(Of Integer))
        mintFilterBy = enmFilterBy.AccountList
        mlstAccountNumbers = lstAccountNumbers
    End Sub
End Class
