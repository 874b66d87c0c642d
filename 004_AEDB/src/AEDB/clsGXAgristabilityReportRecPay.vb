Namespace AEDB
''' <summary>
''' Every value here is a public field stored as set, and ChangeValue is the only derived figure.
''' </summary>
Friend Class clsGXAgristabilityReportRecPay

    Public GroupingId As String
    Public Code As Integer
    Public Description As String
    Public Vendor As String
    Public EndingQuantity As Decimal
    Public QuantityLabel As String
    Public Starting As Decimal
    Public Ending As Decimal

    ''' <summary>
    ''' ChangeValue is recomputed on each read, so it tracks later changes to Starting or Ending.
    ''' </summary>
    Public ReadOnly Property ChangeValue() As Decimal
        Get
            Return GetChangeValue()
        End Get
    End Property

    Private Function GetChangeValue() As Decimal
        ' Uses the stored Ending, not EndingQuantity. Starting 500 and ending 350 give -150.
        GetChangeValue = Ending - Starting
    End Function

End Class
End Namespace
