' Holds the date span and account selection for an inventory report. Each of the three
' constructors turns its arguments into a start and end date: from a fiscal year ID, from an as-at
' date, or taken as given. All of them then go through Init, which also works out the beginning
' balance date from the least recent fiscal year. Later calls to FilterByAccountNumber or
' FilterByAccountNumberRange set the filter mode and the account bounds. The two predicates read
' those bounds when clsLinqInventory rows are tested, and ShowZero is forced on in single-account
' mode.
Option Strict On
Option Explicit On
Option Infer Off

Friend Class clsReportInventoryFilter

#Region "ENUMs"
    ''' <summary>
    ''' FilterBy stays None until a FilterBy method is called. Each such call replaces the mode and
    ''' both bounds, so the last call wins.
    ''' </summary>
    Public Enum enmFilterBy
        None
        AccountNumber
        AccountRange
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
    Public ReadOnly Property ShowZero() As Boolean
        Get
            ' In single-account mode this reports True whatever the constructor was given, so that
            ' account is shown even when its figures are zero. Other modes return the stored flag.
            If FilterBy = enmFilterBy.AccountNumber Then
                ShowZero = True
            Else
                ShowZero = mblnShowZero
            End If
        End Get
    End Property
    Private mintFilterBy As enmFilterBy = enmFilterBy.None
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
#End Region
    ''' <summary>
    ''' Covers the whole fiscal year named by the ID: start and end are that year's begin and end
    ''' dates.
    ''' </summary>
    Public Sub New(ByVal strFiscalYearID As String, ByVal blnSummary As Boolean, ByVal blnShowZero As Boolean)

        Dim fy As clsGXFiscalYears

        fy = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        Init(fy.FiscalYearBegin, fy.FiscalYearEnd, blnSummary, blnShowZero)
        fy = Nothing
    End Sub
    ''' <summary>
    ''' Runs from the begin of the fiscal year that contains the as-at date up to the as-at date
    ''' itself.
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
    ''' <summary>
    ''' All three constructors go through here, so the beginning balance date is always derived from
    ''' the final start date.
    ''' </summary>
    Private Sub Init(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnSummary As Boolean, ByVal blnShowZero As Boolean)
        mdteStart = dteStart
        mdteEnd = dteEnd

        mblnSummary = blnSummary
        mblnShowZero = blnShowZero
        mdteBeginningBalance = GetBeginningBalDate(mdteStart)

    End Sub
    ''' <summary>
    ''' Returns the day before the start, unless that day is earlier than the begin of the least
    ''' recent fiscal year. With a least begin of 2020-01-01, a start of 2021-01-01 gives
    ''' 2020-12-31. A start of 2020-01-01 would give 2019-12-31, which is too early, so 2020-01-01
    ''' itself is returned.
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
    Public Sub FilterByAccountNumber(ByVal intAccountNumber As Integer)
        mintFilterBy = enmFilterBy.AccountNumber
        mintAccountNumberStart = intAccountNumber
        mintAccountNumberEnd = intAccountNumber
    End Sub
    ''' <summary>
    ''' The bounds are stored as given and not reordered. AccountRange_Predicate counts both as
    ''' inclusive, so with start 10 and end 5 no row passes.
    ''' </summary>
    Public Sub FilterByAccountNumberRange(ByVal intAccountNumberStart As Integer, ByVal intAccountNumberEnd As Integer)
        mintFilterBy = enmFilterBy.AccountRange
        mintAccountNumberStart = intAccountNumberStart
        mintAccountNumberEnd = intAccountNumberEnd
    End Sub
    ''' <summary>
    ''' Where-predicate of FilterByAccountNumber: the row is that one account.
    ''' </summary>
    Public Function AccountNumber_Predicate(ByVal objRow As clsLinqInventory) As Boolean
        ' Only the start field is compared. FilterByAccountNumber sets start and end to the same
        ' number, so either field would do.
        Return objRow.AccountNumber = mintAccountNumberStart
    End Function
    ''' <summary>
    ''' Where-predicate of FilterByAccountNumberRange: the row's account number lies within both
    ''' bounds, which count as inside.
    ''' </summary>
    Public Function AccountRange_Predicate(ByVal objRow As clsLinqInventory) As Boolean
        Return objRow.AccountNumber >= mintAccountNumberStart AndAlso objRow.AccountNumber <= mintAccountNumberEnd
    End Function

End Class
