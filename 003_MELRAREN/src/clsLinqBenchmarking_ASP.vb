' Holds one benchmarking row for an account: its class code, account ID and numbers, the report
' account and description it maps to, amount strings for the current year and the four years
' before it, a grid header and a year count. A row is filled either all at once through the
' thirteen-argument constructor or through the empty constructor followed by property setters. The
' amounts are kept as text, so any arithmetic on them requires the caller to parse them first. The
' enmCols enum lists the columns in the same order as the constructor parameters.
Option Explicit On 
Option Strict On

Public Class clsLinqBenchmarking_ASP

    Private mstrClassCode As String ' The Asset Class Code
    Private mstrAccountID As String ' The primary ID of the account
    Private mintAccountNumber As Integer ' The account Alt ID so a specific year can be pulled
    Private mintAccountNumberBase As Integer ' The base year number so other years may be pulled if needed
    Private mstrReportAccountID As String ' The report account id number the account matches (3519,3550,etc)
    Private mstrReportDescription As String ' The description for the account on the fin statements
    Private mstrAmountStringYear As String ' the amount string for the company for this year
    Private mstrAmountStringYearMinus1 As String ' the amount string for the company for last year
    Private mstrAmountStringYearMinus2 As String ' the amount string for the company for the year before that
    Private mstrAmountStringYearMinus3 As String ' the amount string for the company 3 years before this one
    Private mstrAmountStringYearMinus4 As String ' the amount string for the company 4 years before this one
    ''' <summary>
    ''' The header and year count are stored as passed. Nothing here ties TotalYears to how many of
    ''' the five amount strings are filled.
    ''' </summary>
    Private mstrGridHeader As String
    Private mintTotalYears As Integer


    ''' <summary>
    ''' Copies each argument into its matching field with no checks. Many parameters share the
    ''' String or Integer type, so swapping two of them still compiles under Option Strict and only
    ''' appears as misplaced data.
    ''' </summary>
    Public Sub New(strClassCode As String, strAccountID As String, intAccountNumber As Integer, intAccountNumberBase As Integer,
                   strReportAccountID As String, strReportDescription As String,
                   strAmountStringYear As String, strAmountStringYearMinus1 As String, strAmountStringYearMinus2 As String,
                   strAmountStringYearMinus3 As String, strAmountStringYearMinus4 As String,
                   strGridHeader As String, intTotalYears As Integer)
        MyBase.New()
        mstrClassCode = strClassCode
        mstrAccountID = strAccountID
        mintAccountNumber = intAccountNumber
        mintAccountNumberBase = intAccountNumberBase
        mstrReportAccountID = strReportAccountID
        mstrReportDescription = strReportDescription
        mstrAmountStringYear = strAmountStringYear
        mstrAmountStringYearMinus1 = strAmountStringYearMinus1
        mstrAmountStringYearMinus2 = strAmountStringYearMinus2
        mstrAmountStringYearMinus3 = strAmountStringYearMinus3
        mstrAmountStringYearMinus4 = strAmountStringYearMinus4
        mstrGridHeader = strGridHeader
        mintTotalYears = intTotalYears
    End Sub

    ''' <summary>
    ''' Leaves every string as Nothing and both account numbers and TotalYears at 0, for callers
    ''' that assign the properties afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Values follow declaration order: ClassCode is 0, AmountStringYear is 6,
    ''' AmountStringYearMinus4 is 10 and TotalYears is 12. Adding a member in the middle changes
    ''' every later value.
    ''' </summary>
    Enum enmCols
        ClassCode
        AccountID
        AccountNumber
        AccountNumberBase
        ReportAccountID
        ReportDescription
        AmountStringYear
        AmountStringYearMinus1
        AmountStringYearMinus2
        AmountStringYearMinus3
        AmountStringYearMinus4
        GridHeader
        TotalYears
    End Enum

    Public Property ClassCode() As String
        Get
            Return mstrClassCode
        End Get
        Set(value As String)
            mstrClassCode = value
        End Set
    End Property

    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(value As String)
            mstrAccountID = value
        End Set
    End Property

    ''' <summary>
    ''' AccountNumber and AccountNumberBase are stored independently, and nothing in this class
    ''' derives one from the other.
    ''' </summary>
    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(value As Integer)
            mintAccountNumber = value
        End Set
    End Property

    Public Property AccountNumberBase() As Integer
        Get
            Return mintAccountNumberBase
        End Get
        Set(value As Integer)
            mintAccountNumberBase = value
        End Set
    End Property

    Public Property ReportAccountID() As String
        Get
            Return mstrReportAccountID
        End Get
        Set(value As String)
            mstrReportAccountID = value
        End Set
    End Property

    Public Property ReportDescription() As String
        Get
            Return mstrReportDescription
        End Get
        Set(value As String)
            mstrReportDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Amount setters accept any text, including Nothing or a value that is not a number.
    ''' Validation is left to whoever reads or parses them.
    ''' </summary>
    Public Property AmountStringYear() As String
        Get
            Return mstrAmountStringYear
        End Get
        Set(value As String)
            mstrAmountStringYear = value
        End Set
    End Property

    Public Property AmountStringYearMinus1() As String
        Get
            Return mstrAmountStringYearMinus1
        End Get
        Set(value As String)
            mstrAmountStringYearMinus1 = value
        End Set
    End Property

    Public Property AmountStringYearMinus2() As String
        Get
            Return mstrAmountStringYearMinus2
        End Get
        Set(value As String)
            mstrAmountStringYearMinus2 = value
        End Set
    End Property

    Public Property AmountStringYearMinus3() As String
        Get
            Return mstrAmountStringYearMinus3
        End Get
        Set(value As String)
            mstrAmountStringYearMinus3 = value
        End Set
    End Property

    Public Property AmountStringYearMinus4() As String
        Get
            Return mstrAmountStringYearMinus4
        End Get
        Set(value As String)
            mstrAmountStringYearMinus4 = value
        End Set
    End Property

    Public Property GridHeader() As String
        Get
            Return mstrGridHeader
        End Get
        Set(value As String)
            mstrGridHeader = value
        End Set
    End Property

    ''' <summary>
    ''' No range check is applied, so zero or negative year counts are kept as given.
    ''' </summary>
    Public Property TotalYears() As Integer
        Get
            Return mintTotalYears
        End Get
        Set(value As Integer)
            mintTotalYears = value
        End Set
    End Property

End Class
