' Holds one benchmarking row for a group and category. It carries Decimal balances for the current
' year and four earlier years, along with account, report and enterprise details, a grid header
' and a year count. The nine-argument constructor fills only the group, category, five balances,
' header and year count. The account and enterprise fields stay Nothing or 0 until their setters
' run. MapBalancesTo5YearObject places one balance at a time into the slot for its year offset,
' which lets a caller build up a row from per-year data.
Option Explicit On
Option Strict On

Imports System

Public Class clsLinqBenchmarking_PUC

    Private mstrGroupBy As String
    Private mstrCategory As String

    ''' <summary>
    ''' Unset balances read as zero, so a year that MapBalancesTo5YearObject never received looks
    ''' the same as a real zero balance.
    ''' </summary>
    Private mdecBalance As Decimal
    Private mdecBalanceMinus1 As Decimal
    Private mdecBalanceMinus2 As Decimal
    Private mdecBalanceMinus3 As Decimal
    Private mdecBalanceMinus4 As Decimal

    ''' <summary>
    ''' None of these fields is a constructor parameter, so they must be set through their
    ''' properties after construction.
    ''' </summary>
    Private mstrClassCode As String
    Private mstrAccountID As String
    Private mintAccountNumber As Integer
    Private mstrReportAccountID As String
    Private mstrReportDescription As String
    Private mstrEnterpriseName As String

    Private mstrGridHeader As String
    Private mintTotalYears As Integer


    ''' <summary>
    ''' The balance parameters run from the current year back to four years earlier, in the same
    ''' order as the year offsets 0 to 4 used by MapBalancesTo5YearObject.
    ''' </summary>
    Public Sub New(strGroupBy As String, strCategory As String,
                   decBalance As Decimal, decBalanceMinus1 As Decimal, decBalanceMinus2 As Decimal, decBalanceMinus3 As Decimal, decBalanceMinus4 As Decimal,
                   strGridHeader As String, intTotalYears As Integer)
        MyBase.New()
        mstrGroupBy = strGroupBy
        mstrCategory = strCategory

        mdecBalance = decBalance
        mdecBalanceMinus1 = decBalanceMinus1
        mdecBalanceMinus2 = decBalanceMinus2
        mdecBalanceMinus3 = decBalanceMinus3
        mdecBalanceMinus4 = decBalanceMinus4

        mstrGridHeader = strGridHeader
        mintTotalYears = intTotalYears
    End Sub

    ''' <summary>
    ''' Leaves all strings as Nothing and all numbers at zero, so a row can start empty and receive
    ''' its balances one year at a time.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Values run from 0 to 14 in declaration order. Balance through BalanceMinus4 are 2 to 6,
    ''' ClassCode is 7 and TotalYears is 14.
    ''' </summary>
    Enum enmCols
        GroupBy
        Category
        Balance
        BalanceMinus1
        BalanceMinus2
        BalanceMinus3
        BalanceMinus4
        ClassCode
        AccountID
        AccountNumber
        ReportAccountID
        ReportDescription
        EnterpriseName
        GridHeader
        TotalYears

    End Enum

    Public Property GroupBy() As String
        Get
            Return mstrGroupBy
        End Get
        Set(value As String)
            mstrGroupBy = value
        End Set
    End Property

    Public Property Category() As String
        Get
            Return mstrCategory
        End Get
        Set(value As String)
            mstrCategory = value
        End Set
    End Property

    Public Property Balance() As Decimal
        Get
            Return mdecBalance
        End Get
        Set(value As Decimal)
            mdecBalance = value
        End Set
    End Property

    Public Property BalanceMinus1() As Decimal
        Get
            Return mdecBalanceMinus1
        End Get
        Set(value As Decimal)
            mdecBalanceMinus1 = value
        End Set
    End Property

    Public Property BalanceMinus2() As Decimal
        Get
            Return mdecBalanceMinus2
        End Get
        Set(value As Decimal)
            mdecBalanceMinus2 = value
        End Set
    End Property

    Public Property BalanceMinus3() As Decimal
        Get
            Return mdecBalanceMinus3
        End Get
        Set(value As Decimal)
            mdecBalanceMinus3 = value
        End Set
    End Property

    Public Property BalanceMinus4() As Decimal
        Get
            Return mdecBalanceMinus4
        End Get
        Set(value As Decimal)
            mdecBalanceMinus4 = value
        End Set
    End Property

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

    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(value As Integer)
            mintAccountNumber = value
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

    Public Property EnterpriseName() As String
        Get
            Return mstrEnterpriseName
        End Get
        Set(value As String)
            mstrEnterpriseName = value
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

    Public Property TotalYears() As Integer
        Get
            Return mintTotalYears
        End Get
        Set(value As Integer)
            mintTotalYears = value
        End Set
    End Property


    ''' <summary>
    ''' Writes decBalance into the slot chosen by intYearNum, where 0 is the current year and 4 is
    ''' four years back. For example, intYearNum 2 with 150.25 sets BalanceMinus2 to 150.25 and
    ''' leaves the other balances alone. A second call for the same year overwrites the earlier
    ''' value. Only properties are set and objDataFull is never reassigned, so the caller keeps the
    ''' same object.
    ''' </summary>
    Friend Shared Sub MapBalancesTo5YearObject(intYearNum As Integer, decBalance As Decimal,
                                               ByRef objDataFull As clsLinqBenchmarking_PUC)

        ' If objDataFull is Nothing, year numbers 0 to 4 raise a NullReferenceException, while any
        ' other year number returns without touching it.
        Select Case intYearNum
            Case 0 : objDataFull.Balance = decBalance
            Case 1 : objDataFull.BalanceMinus1 = decBalance
            Case 2 : objDataFull.BalanceMinus2 = decBalance
            Case 3 : objDataFull.BalanceMinus3 = decBalance
            Case 4 : objDataFull.BalanceMinus4 = decBalance
            ' Negative year numbers and numbers above 4 are ignored silently, so data older than
            ' four years back is dropped instead of raising an error.
            Case Else
                ' do nothing
        End Select
    End Sub


End Class
