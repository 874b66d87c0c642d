''' <summary>
''' Extends the account balance with an AgriStability commodity ID, so one account can be held once
''' per commodity and keyed by account and commodity together. Its own CompareTo and Clone work on
''' this type but still order by account number alone.
''' </summary>
<Serializable()>
Friend Class clsGXAccountBalanceAgristability
    Inherits clsGXAccountBalance

#Region " Instance Variables "
    Protected mstrAgriStabilityCommodityID As String

#End Region
#Region " Instance Property routines. "

    Public Property AgriStabilityCommodityID() As String
        Get
            AgriStabilityCommodityID = mstrAgriStabilityCommodityID
        End Get
        Set(ByVal Value As String)
            ' Stored as given, without the trimming that the inherited string setters apply.
            mstrAgriStabilityCommodityID = Value
        End Set
    End Property
#End Region

#Region "Get Key"
    Friend Function GetKey() As String
        ' Joins the two IDs with a comma, e.g. account "A" and commodity "C" give "A,C"; an unset
        ' commodity gives "A,".
        Return Me.mstrAccountID & "," & Me.mstrAgriStabilityCommodityID
    End Function
#End Region

#Region " CompareTo interface. "

    ''' <summary>
    ''' Shadows the base method by signature but does not implement IComparable, so sorting through
    ''' that interface still runs the base version; both compare only account numbers.
    ''' </summary>
    Public Overloads Function CompareTo(ByVal obj As Object) As Integer
        ' List the fields to be compared in order of importance
        ' End the list with the primary key value.
        Dim ledgerBalanceAgristability As clsGXAccountBalanceAgristability = TryCast(obj, clsGXAccountBalanceAgristability)
        If ledgerBalanceAgristability Is Nothing Then
            Throw New ArgumentException("Object is not clsGXAccountBalanceAgristability")
        End If

        Return Me.AccountNumber.CompareTo(ledgerBalanceAgristability.AccountNumber)

    End Function

#End Region

#Region " ICloneable interface. "

    Public Overloads Function Clone() As clsGXAccountBalanceAgristability

        ' Shallow copy, returned typed as this class.
        Return DirectCast(Me.MemberwiseClone(), clsGXAccountBalanceAgristability)

    End Function

#End Region

End Class
