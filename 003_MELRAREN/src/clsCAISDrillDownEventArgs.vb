' Event data for a drill-down request: a report type plus three string keys that pick which
' commodity, grouping or transaction detail to show.
Option Compare Binary
Option Explicit On
Option Strict On


Friend Class clsCAISDrillDownEventArgs
    Inherits EventArgs

	' Reference variables
    Public ReportType As glbConstants.genmDrilldownReportType
    Public AgristabilityCommodityID As String
    Public GroupingID As String
    Public TransactionDetailID As String

#Region " Construction and Destruction "

    ''' <summary>
    ''' The commodity argument comes before the grouping argument, but each argument is stored in
    ''' the field of the same name.
    ''' </summary>
    Public Sub New(intReportType As glbConstants.genmDrilldownReportType, strAgristabilityCommodityID As String, strGroupingID As String, strTransactionDetailID As String)
        ReportType = intReportType
        GroupingID = strGroupingID
        AgristabilityCommodityID = strAgristabilityCommodityID
        TransactionDetailID = strTransactionDetailID
    End Sub

#End Region

End Class
