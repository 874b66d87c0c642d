' Collects the criteria for a transaction report: each FilterBy method turns on one flag and
' stores that filter's values, and read-only properties hand the flags and values back to callers.
' Filters add up rather than replace each other, and nothing resets a flag, except that the
' single, range and list audit-number filters partly clear one another. The date and GST filters
' store their range with start no later than end.
Option Strict On
Imports C1.Win.C1FlexGrid
Friend Class clsReportTransactionFilter
    ''' <summary>
    ''' Every IsFilteredBy property reads False until its FilterBy method is called, and the values
    ''' beside a False flag are just type defaults.
    ''' </summary>
    Private mblnFilterByDate As Boolean = False
    Private mblnFilterByGST As Boolean = False
    Private mdteStart As DateTime
    Private mdteEnd As DateTime
    Private mblnFilterByReference As Boolean = False
    Private mstrReferencePattern As String
    Private mblnFilterByAuditNumber As Boolean = False
    Private mintAuditNumber As Integer
    Private mblnFilterByAuditNumberRange As Boolean = False
    Private mintAuditNumberMin As Integer
    Private mintAuditNumberMax As Integer
    Private mblnFilterBySession As Boolean = False
    Private mblnFilterByCCASchedule As Boolean = False
    ''' <summary>
    ''' This starts as an empty string rather than Nothing, so TransactionDetailType can be compared
    ''' safely before FilterByCCASchedule is called.
    ''' </summary>
    Private mstrTransactionDetailType As String = ""
    Private mlstCapitalAssetIDs As List(Of String)
    Private mblnFilterByAuditNumberList As Boolean = False
    Private mlstAuditNumbers As List(Of Integer)
    Private mstrAuditNumberListSortBy As String
    ''' <summary>
    ''' This holds C1FlexGrid SortFlags and goes with mstrAuditNumberListSortBy, and both are set
    ''' only by FilterByAuditNumberList.
    ''' </summary>
    Private mAuditNumberListSortType As SortFlags

    Public ReadOnly Property IsFilteredByDate() As Boolean
        Get
            Return mblnFilterByDate
        End Get
    End Property
    Public ReadOnly Property StartDate() As DateTime
        Get
            Return mdteStart
        End Get
    End Property
    Public ReadOnly Property EndDate() As DateTime
        Get
            Return mdteEnd
        End Get
    End Property
    Public ReadOnly Property IsFilteredByReference() As Boolean
        Get
            Return mblnFilterByReference
        End Get
    End Property
    Public ReadOnly Property ReferencePattern() As String
        Get
            Return mstrReferencePattern
        End Get
    End Property
    Public ReadOnly Property IsFilteredByAuditNumber() As Boolean
        Get
            Return mblnFilterByAuditNumber
        End Get
    End Property
    Public ReadOnly Property IsFilteredByAuditNumberList() As Boolean
        Get
            Return mblnFilterByAuditNumberList
        End Get
    End Property
    Public ReadOnly Property IsFilteredByGST() As Boolean
        Get
            Return mblnFilterByGST
        End Get
    End Property
    Public ReadOnly Property AuditNumber() As Integer
        Get
            Return mintAuditNumber
        End Get
    End Property
    Public ReadOnly Property CapitalAssetIds() As List(Of String)
        Get
            Return mlstCapitalAssetIDs
        End Get
    End Property

    Public ReadOnly Property AuditNumbers() As List(Of Integer)
        Get
            Return mlstAuditNumbers
        End Get
    End Property

    Public ReadOnly Property AuditNumberListSortBy() As String
        Get
            Return mstrAuditNumberListSortBy
        End Get
    End Property
    Public ReadOnly Property AuditNumberListSortType() As SortFlags
        Get
            Return mAuditNumberListSortType
        End Get
    End Property
    Public ReadOnly Property TransactionDetailType() As String
        Get
            Return mstrTransactionDetailType
        End Get
    End Property
    Public ReadOnly Property IsFilteredByAuditNumberRange() As Boolean
        Get
            Return mblnFilterByAuditNumberRange
        End Get
    End Property
    Public ReadOnly Property AuditNumberMin() As Integer
        Get
            Return mintAuditNumberMin
        End Get
    End Property
    Public ReadOnly Property AuditNumberMax() As Integer
        Get
            Return mintAuditNumberMax
        End Get
    End Property
    Public ReadOnly Property IsFilteredBySession() As Boolean
        Get
            Return mblnFilterBySession
        End Get
    End Property
    Public ReadOnly Property IsFilteredByCCASchedule() As Boolean
        Get
            Return mblnFilterByCCASchedule
        End Get
    End Property

    ''' <summary>
    ''' If the start comes after the end, utlCmn.Swap exchanges them, so the later value becomes
    ''' EndDate. Callers may therefore pass the two dates in either order.
    ''' </summary>
    Public Sub FilterByDate(ByVal dteStart As DateTime, ByVal dteEnd As DateTime)
        mblnFilterByDate = True
        mdteStart = dteStart
        mdteEnd = dteEnd
        If (mdteStart > mdteEnd) Then
            utlCmn.Swap(mdteStart, mdteEnd)
        End If
    End Sub
    ''' <summary>
    ''' This also sets the date flag, so code that only checks IsFilteredByDate still applies this
    ''' range. It reverses the pair in the same way as FilterByDate.
    ''' </summary>
    Public Sub FilterByGST(ByVal dteStart As DateTime, ByVal dteEnd As DateTime)
        mblnFilterByDate = True
        mblnFilterByGST = True
        mdteStart = dteStart
        mdteEnd = dteEnd
        If (mdteStart > mdteEnd) Then
            utlCmn.Swap(mdteStart, mdteEnd)
        End If
    End Sub
    ''' <summary>
    ''' The pattern is stored as given, with no check for Nothing or an empty string.
    ''' </summary>
    Public Sub FilterByReference(ByVal strReferencePattern As String)
        mblnFilterByReference = True
        mstrReferencePattern = strReferencePattern
    End Sub

    ''' <summary>
    ''' This clears the range flag so that a single number and a range are never both active. It
    ''' does not clear the list flag.
    ''' </summary>
    Public Sub FilterByAuditNumber(ByVal intAuditNumber As Integer)
        mblnFilterByAuditNumber = True
        mblnFilterByAuditNumberRange = False
        mintAuditNumber = intAuditNumber
    End Sub
    ''' <summary>
    ''' This clears the single and range flags. The caller's list object itself is kept, so later
    ''' changes to it show through AuditNumbers.
    ''' </summary>
    Public Sub FilterByAuditNumberList(ByVal lstAuditNumbers As List(Of Integer), ByVal strSortBy As String, ByVal objSortType As SortFlags)
        mblnFilterByAuditNumber = False
        mblnFilterByAuditNumberRange = False
        mblnFilterByAuditNumberList = True
        mlstAuditNumbers = lstAuditNumbers
        mstrAuditNumberListSortBy = strSortBy
        mAuditNumberListSortType = objSortType
    End Sub
    ''' <summary>
    ''' Unlike the date filters, this does not reorder a minimum that is larger than the maximum. It
    ''' clears the single flag but not the list flag.
    ''' </summary>
    Public Sub FilterByAuditNumberRange(ByVal intAuditNumberMin As Integer, ByVal intAuditNumberMax As Integer)
        mblnFilterByAuditNumber = False
        mblnFilterByAuditNumberRange = True
        mintAuditNumberMin = intAuditNumberMin
        mintAuditNumberMax = intAuditNumberMax
    End Sub

    Public Sub FilterBySession()
        mblnFilterBySession = True
    End Sub

    ''' <summary>
    ''' As with the audit number list, the caller's list object is kept, not copied.
    ''' </summary>
    Public Sub FilterByCCASchedule(ByVal lstCapitalAssetIDs As List(Of String), ByVal strTransDetailType As String)
        mblnFilterByCCASchedule = True
        mlstCapitalAssetIDs = lstCapitalAssetIDs
        mstrTransactionDetailType = strTransDetailType
    End Sub
End Class
