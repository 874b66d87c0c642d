''' <summary>
''' Carries three string parameters for a transaction report: fiscal year ID, CCA schedule ID and
''' transaction detail type. Each is a plain get/set property with no validation and reads Nothing
''' until assigned.
''' </summary>
Public Class clsReportTransactionParameters
    Private mstrFiscalYearID As String
    Private mstrCCAScheduleID As String
    Private mstrTransDetailType As String

    Public Property FiscalYearID() As String
        Get
            Return mstrFiscalYearID
        End Get
        Set(ByVal value As String)
            mstrFiscalYearID = value
        End Set
    End Property
    Public Property CCAScheduleID() As String
        Get
            Return mstrCCAScheduleID
        End Get
        Set(ByVal value As String)
            mstrCCAScheduleID = value
        End Set
    End Property
    Public Property TransDetailType() As String
        Get
            Return mstrTransDetailType
        End Get
        Set(ByVal value As String)
            mstrTransDetailType = value
        End Set
    End Property
End Class
