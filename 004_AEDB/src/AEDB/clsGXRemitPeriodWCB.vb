' Adds a province to clsGXRemitPeriod, passing ID, text and both dates to the base constructor and
' keeping the province here, stored unchecked.
Namespace AEDB
Friend Class clsGXRemitPeriodWCB
    Inherits clsGXRemitPeriod

    Protected mstrProvince As String

    Public Property Province() As String
        Get
            Return mstrProvince
        End Get
        Set(ByVal value As String)
            mstrProvince = value
        End Set
    End Property

    Public Sub New(ByVal strID As String, ByVal strText As String, ByVal strProvince As String, ByVal dteStartDate As Date, ByVal dteStopDate As Date)

        MyBase.New(strID, strText, dteStartDate, dteStopDate)

        mstrProvince = strProvince

    End Sub
End Class
End Namespace
