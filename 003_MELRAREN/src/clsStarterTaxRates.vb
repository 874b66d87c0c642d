''' <summary>
''' Holds a province's starter sales-tax setup: GST and PST rates, the two tax names, and PST basis
''' and detail text. Each property reads and writes its own protected field with no checks, and each
''' getter returns by assigning to the property name, which in VB sets the return value.
''' </summary>
Friend Class clsStarterTaxRates

    ''' <summary>
    ''' String fields start as String.Empty, so a fresh instance returns empty text rather than
    ''' Nothing until a setter assigns something.
    ''' </summary>
    Protected mstrProvinceName As String = String.Empty
    ''' <summary>
    ''' Rates are Decimal and start at 0 until set.
    ''' </summary>
    Protected mdecGSTRate As Decimal
    Protected mdecPSTRate As Decimal
    Protected mstrPSTBasis As String = String.Empty
    Protected mstrPSTDetail As String = String.Empty
    Protected mstrGSTName As String = String.Empty
    Protected mstrPSTName As String = String.Empty

    Public Property ProvinceName() As String
        Get
            ProvinceName = mstrProvinceName
        End Get
        Set(ByVal Value As String)
            mstrProvinceName = Value
        End Set
    End Property
    Public Property GSTRate() As Decimal
        Get
            GSTRate = mdecGSTRate
        End Get
        Set(ByVal Value As Decimal)
            mdecGSTRate = Value
        End Set
    End Property
    Public Property PSTRate() As Decimal
        Get
            PSTRate = mdecPSTRate
        End Get
        Set(ByVal Value As Decimal)
            mdecPSTRate = Value

        End Set
    End Property
    Public Property PSTBasis() As String
        Get
            PSTBasis = mstrPSTBasis
        End Get
        Set(ByVal Value As String)
            mstrPSTBasis = Value
        End Set
    End Property
    Public Property PSTDetail() As String
        Get
            PSTDetail = mstrPSTDetail
        End Get
        Set(ByVal Value As String)
            mstrPSTDetail = Value
        End Set
    End Property

    Public Property GSTName() As String
        Get
            GSTName = mstrGSTName
        End Get
        Set(ByVal Value As String)
            mstrGSTName = Value
        End Set
    End Property
    Public Property PSTName() As String
        Get
            PSTName = mstrPSTName
        End Get
        Set(ByVal Value As String)
            mstrPSTName = Value
        End Set
    End Property
End Class
