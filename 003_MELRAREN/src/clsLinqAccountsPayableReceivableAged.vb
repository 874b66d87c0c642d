''' <summary>
''' Holds one contact's aged balance for a payables or receivables aging report: the contact ID, the
''' report name, a current amount and four past-due buckets. Each bucket is a plain stored decimal.
''' The class computes no total and does not move amounts between buckets, so whatever fills it
''' decides where each amount lands.
''' </summary>
Friend Class clsLinqAccountsPayableReceivableAged

    ''' <summary>
    ''' No explicit values, so ContactID is 0 and Over90 is 6, matching the property order.
    ''' </summary>
    Public Enum enmCols As Integer
        ContactID
        ReportName
        CurrentAmount
        Days30
        Days60
        Days90
        Over90
    End Enum

#Region "Private Variables"
    ''' <summary>
    ''' Decimal fields start at 0 and strings at Nothing until assigned.
    ''' </summary>
    Private mstrContactID As String
    Private mstrReportName As String
    Private mdecCurrentAmount As Decimal
    Private mdecDays30 As Decimal
    Private mdecDays60 As Decimal
    Private mdecDays90 As Decimal
    Private mdecOver90 As Decimal
#End Region

#Region "Property Routines"
    Public Property ContactID() As String
        Get
            Return mstrContactID
        End Get
        Set(ByVal value As String)
            mstrContactID = value
        End Set
    End Property

    Public Property ReportName() As String
        Get
            Return mstrReportName
        End Get
        Set(ByVal value As String)
            mstrReportName = value
        End Set
    End Property

    Public Property CurrentAmount() As Decimal
        Get
            Return mdecCurrentAmount
        End Get
        Set(ByVal value As Decimal)
            mdecCurrentAmount = value
        End Set
    End Property

    Public Property Days30() As Decimal
        Get
            Return mdecDays30
        End Get
        Set(ByVal value As Decimal)
            mdecDays30 = value
        End Set
    End Property

    Public Property Days60() As Decimal
        Get
            Return mdecDays60
        End Get
        Set(ByVal value As Decimal)
            mdecDays60 = value
        End Set
    End Property

    Public Property Days90() As Decimal
        Get
            Return mdecDays90
        End Get
        Set(ByVal value As Decimal)
            mdecDays90 = value
        End Set
    End Property

    Public Property Over90() As Decimal
        Get
            ' The last bucket; it and the other buckets are kept apart, so any row total must be
            ' summed by the caller.
            Return mdecOver90
        End Get
        Set(ByVal value As Decimal)
            mdecOver90 = value
        End Set
    End Property

#End Region
End Class
