' Holds one capital asset together with a year range, a list of detail entries, and a class number
' with a separate numeric sort key. All of these are exposed through plain get/set properties with
' no checks.
Namespace AEDB
Friend Class clsGXCapitalAssetDep
	Protected mobjCapitalAsset As clsGXCapitalAssets
	''' <summary>
	''' Nothing here checks that YearMin does not exceed YearMax.
	''' </summary>
	Protected miYearMin As Integer
	Protected miYearMax As Integer

	''' <summary>
	''' Starts as an empty list, so Detail is not Nothing unless a caller assigns Nothing. The
	''' setter replaces the list rather than copying into it.
	''' </summary>
	Protected malDetail As New ArrayList

	Protected mstrClassNumber As String
	''' <summary>
	''' Set independently of ClassNumber; nothing here keeps the two in step.
	''' </summary>
	Protected mdecClassNumberSort As Decimal

    Public Property CapitalAsset() As clsGXCapitalAssets
        Set(ByVal Value As clsGXCapitalAssets)
            mobjCapitalAsset = Value
        End Set
        Get
            Return mobjCapitalAsset
        End Get
    End Property

    Public Property YearMin() As Integer
        Set(ByVal Value As Integer)
            miYearMin = Value
        End Set
        Get
            Return miYearMin
        End Get
    End Property

    Public Property YearMax() As Integer
        Set(ByVal Value As Integer)
            miYearMax = Value
        End Set
        Get
            Return miYearMax
        End Get
    End Property

    Public Property Detail() As ArrayList
        Set(ByVal Value As ArrayList)
            malDetail = Value
        End Set
        Get
            Return malDetail
        End Get
    End Property

    Public Property ClassNumber() As String
        Set(ByVal Value As String)
            mstrClassNumber = Value
        End Set
        Get
            Return mstrClassNumber
        End Get
    End Property

    Public Property ClassNumberSort() As Decimal
        Set(ByVal Value As Decimal)
            mdecClassNumberSort = Value
        End Set
        Get
            Return mdecClassNumberSort
        End Get
    End Property
End Class
End Namespace
