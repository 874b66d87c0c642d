' Extends agxListItemString, whose ID and text come through the constructor, with a start and stop
' date for one remittance period.
Namespace AEDB
Friend Class clsGXRemitPeriod
    Inherits agxListItemString

    Protected mdteStartDate As Date
    Protected mdteStopDate As Date

    Public Property StartDate() As Date
        Get
            Return mdteStartDate
        End Get
        Set(ByVal value As Date)
            mdteStartDate = value
        End Set
    End Property
    Public Property StopDate() As Date
        Get
            Return mdteStopDate
        End Get
        Set(ByVal value As Date)
            mdteStopDate = value
        End Set
    End Property

    Public Sub New(ByVal strID As String, ByVal strText As String, ByVal dteStartDate As Date, ByVal dteStopDate As Date)

        MyBase.New(strID, strText)

        ' The dates are stored as given; nothing checks that the start falls before the stop.
        mdteStartDate = dteStartDate
        mdteStopDate = dteStopDate

    End Sub
End Class
End Namespace
