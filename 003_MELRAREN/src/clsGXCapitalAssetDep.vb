''' <summary>
''' Plain container that pairs a capital asset with a year range, a list of detail entries and a
''' class number with a separate decimal sort key. Every property reads or writes its backing field
''' directly, with no checks.
''' </summary>
Friend Class clsGXCapitalAssetDep

    Protected mobjCapitalAsset As clsGXCapitalAssets
    ''' <summary>
    ''' Nothing here checks that YearMin is not greater than YearMax.
    ''' </summary>
    Protected miYearMin As Integer
    Protected miYearMax As Integer
    ''' <summary>
    ''' Starts as an empty list, so callers can add entries at once, but the Detail setter can
    ''' replace it, including with Nothing.
    ''' </summary>
    Protected malDetail As New ArrayList
    Protected mstrClassNumber As String
    ''' <summary>
    ''' Kept apart from the class number string; nothing here keeps the two in step.
    ''' </summary>
    Protected mdecClassNumberSort As Decimal

    Public Property CapitalAsset() As clsGXCapitalAssets
        Get
            Return mobjCapitalAsset
        End Get
        Set(Value As clsGXCapitalAssets)
            mobjCapitalAsset = Value
        End Set
    End Property
    Public Property YearMin() As Integer
        Get
            Return miYearMin
        End Get
        Set(Value As Integer)
            miYearMin = Value
        End Set
    End Property
    Public Property YearMax() As Integer
        Get
            Return miYearMax
        End Get
        Set(Value As Integer)
            miYearMax = Value
        End Set
    End Property
    Public Property Detail() As ArrayList
        Get
            Return malDetail
        End Get
        Set(Value As ArrayList)
            malDetail = Value
        End Set
    End Property
    Public Property ClassNumber() As String
        Get
            Return mstrClassNumber
        End Get
        Set(Value As String)
            mstrClassNumber = Value
        End Set
    End Property
    Public Property ClassNumberSort() As Decimal
        Get
            Return mdecClassNumberSort
        End Get
        Set(Value As Decimal)
            mdecClassNumberSort = Value
        End Set
    End Property
End Class
