' Holds the date span and account selection for a loan report, built the same way as the inventory
' filter. The constructors resolve a start and end date from a fiscal year ID, an as-at date or
' explicit dates. Init stores them and derives the beginning balance date from the least recent
' fiscal year. The FilterBy methods then overwrite the mode and the account bounds. Unlike the
' inventory filter, ShowZero is never overridden here, and the mode and bounds are exposed only
' through properties, with no row predicates.
Option Strict On
Option Explicit On
Option Infer Off

Friend Class clsReportLoanFilter
#Region "ENUMs"
    Public Enum enmFilterBy
        None
        AccountNumber
        AccountRange
        AccountList
    End Enum

#End Region

#Region "Properties"
    Private mdteStart As Date
    Public ReadOnly Property StartDate() As Date
        Get
            StartDate = mdteStart
        End Get
    End Property
    Private mdteEnd As Date
    Public ReadOnly Property EndDate() As Date
        Get
            EndDate = mdteEnd
        End Get
    End Property
    Private mdteBeginningBalance As Date
    Public ReadOnly Property BeginningBalanceDate() As Date
        Get
            BeginningBalanceDate = mdteBeginningBalance
        End Get
    End Property

    Private mblnSummary As Boolean
    Public ReadOnly Property Summary() As Boolean
        Get
            Summary = mblnSummary
        End Get
    End Property
    Private mblnShowZero As Boolean
    ''' <summary>
    ''' Returns the constructor flag unchanged in every filter mode, including single-account mode.
    ''' </summary>
    Public ReadOnly Property ShowZero() As Boolean
        Get
            ShowZero = mblnShowZero
        End Get
    End Property
    ''' <summary>
    ''' There is no initializer, so this holds the enum default None until a FilterBy method runs.
    ''' </summary>
    Private mintFilterBy As enmFilterBy
    Public ReadOnly Property FilterBy() As enmFilterBy
        Get
            FilterBy = mintFilterBy
        End Get
    End Property
    Private mintAccountNumberStart As Integer
    Public ReadOnly Property AccountNumberStart() As Integer
        Get
            AccountNumberStart = mintAccountNumberStart
        End Get
    End Property
    Private mintAccountNumberEnd As Integer
    Public ReadOnly Property AccountNumberEnd() As Integer
        Get
            AccountNumberEnd = mintAccountNumberEnd
        End Get
    End Property
    Private mlstAccountNumbers As List(Of Integer)
    Public ReadOnly Property AccountNumberList() As List(Of Integer)
        Get
            AccountNumberList = mlstAccountNumbers
        End Get
    End Property
#End Region
    Public Sub New(ByVal strFiscalYearID As String, ByVal blnSummary As Boolean, ByVal blnShowZero As Boolean)

        Dim fy As clsGXFiscalYears

        fy = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        Init(fy.FiscalYearBegin, fy.FiscalYearEnd, blnSummary, blnShowZero)
        fy = Nothing
    End Sub
    ''' <summary>
    ''' The start is the begin of the fiscal year containing the as-at date, and the end is the
    ''' as-at date itself.
    ''' </summary>
    Public Sub New(ByVal dteAsAt As Date, ByVal blnSummary As Boolean, ByVal blnShowZero As Boolean)

        Dim fy As clsGXFiscalYears

        fy = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dteAsAt)
        Init(fy.FiscalYearBegin, dteAsAt, blnSummary, blnShowZero)
        fy = Nothing
    End Sub

    'it is assumed the start and end dates are within the same fiscal year
    ' doesn't cover the case where a report should start mid a fy and ends in the next
    Public Sub New(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnSummary As Boolean, ByVal blnShowZero As Boolean)
        Init(dteStart, dteEnd, blnSummary, blnShowZero)
    End Sub
    Private Sub Init(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnSummary As Boolean, ByVal blnShowZero As Boolean)
        mdteStart = dteStart
        mdteEnd = dteEnd

        mblnSummary = blnSummary
        mblnShowZero = blnShowZero
        mdteBeginningBalance = GetBeginningBalDate(mdteStart)

    End Sub
    ''' <summary>
    ''' Steps back one day from the start, unless that would go before the begin of the least recent
    ''' fiscal year. For example, with that begin at 2020-01-01, a start of 2020-03-01 gives
    ''' 2020-02-29, but a start of 2020-01-01 is returned unchanged.
    ''' </summary>
    Private Function GetBeginningBalDate(ByVal dteStartDate As Date) As Date
      'beginning balance date is outside the time of operation
        Dim dteLeast As Date
        ''if there is no current fiscal year, exception is thrown

        dteLeast = mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin


        If dteStartDate.AddDays(-1) < dteLeast Then
            GetBeginningBalDate = dteStartDate
        Else
            GetBeginningBalDate = dteStartDate.AddDays(-1)
        End If
    End Function

    ''' <summary>
    ''' The one account is stored as both bounds, so AccountNumberStart and AccountNumberEnd
    ''' describe a one-account span. Any earlier mode is overwritten.
    ''' </summary>
    Public Sub FilterByAccountNumber(ByVal intAccountNumber As Integer)
        mintFilterBy = enmFilterBy.AccountNumber
        mintAccountNumberStart = intAccountNumber
        mintAccountNumberEnd = intAccountNumber
    End Sub
    ''' <summary>
    ''' Both bounds are kept exactly as passed. Nothing swaps them when the start exceeds the end.
    ''' </summary>
    Public Sub FilterByAccountNumberRange(ByVal intAccountNumberStart As Integer, ByVal intAccountNumberEnd As Integer)
        mintFilterBy = enmFilterBy.AccountRange
        mintAccountNumberStart = intAccountNumberStart
        mintAccountNumberEnd = intAccountNumberEnd
    End Sub
End Class
