''' <summary>
''' Carries one employee's amounts as a flat set of Decimal properties keyed by EmployeeID, with no
''' behaviour beyond get and set. The totals are not computed from the box values or checked against
''' them, so any sum a caller expects must be filled in explicitly.
''' </summary>
Friend Class clsLinqRL1QPP

#Region " Variable Declarations "

    Private _EmployeeID As String
    ''' <summary>
    ''' Decimal fields start at 0 and keep exact base-10 cents, so adding 0.10 and 0.20 gives
    ''' exactly 0.30 where Double would not. Negative values are accepted as given.
    ''' </summary>
    Private _TotalAmount As Decimal
    Private _TotalEmployerAmount As Decimal
    Private _BoxBA As Decimal
    Private _BoxBB As Decimal
    Private _Box21 As Decimal
    Private _Box22 As Decimal
    Private _Box23 As Decimal
    Private _Box24 As Decimal

#End Region

    ''' <summary>
    ''' EmployeeID is Nothing until set and is stored untrimmed, so comparisons against it must
    ''' allow for either case.
    ''' </summary>
    Public Property EmployeeID() As String
        Get
            Return Me._EmployeeID
        End Get
        Set(ByVal value As String)
            Me._EmployeeID = value
        End Set
    End Property

    Public Property TotalAmount() As Decimal
        Get
            Return Me._TotalAmount
        End Get
        Set(ByVal value As Decimal)
            Me._TotalAmount = value
        End Set
    End Property

    Public Property TotalEmployerAmount() As Decimal
        Get
            Return Me._TotalEmployerAmount
        End Get
        Set(ByVal value As Decimal)
            Me._TotalEmployerAmount = value
        End Set
    End Property

    Public Property BoxBA() As Decimal
        Get
            Return Me._BoxBA
        End Get
        Set(ByVal value As Decimal)
            Me._BoxBA = value
        End Set
    End Property

    Public Property BoxBB() As Decimal
        Get
            Return Me._BoxBB
        End Get
        Set(ByVal value As Decimal)
            Me._BoxBB = value
        End Set
    End Property

    Public Property Box21() As Decimal
        Get
            Return Me._Box21
        End Get
        Set(ByVal value As Decimal)
            Me._Box21 = value
        End Set
    End Property

    Public Property Box22() As Decimal
        Get
            Return Me._Box22
        End Get
        Set(ByVal value As Decimal)
            Me._Box22 = value
        End Set
    End Property

    Public Property Box23() As Decimal
        Get
            Return Me._Box23
        End Get
        Set(ByVal value As Decimal)
            Me._Box23 = value
        End Set
    End Property

    Public Property Box24() As Decimal
        Get
            Return Me._Box24
        End Get
        Set(ByVal value As Decimal)
            Me._Box24 = value
        End Set
    End Property

End Class
