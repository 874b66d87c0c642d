''' <summary>
''' Holds one account id with its balance for a single enterprise split.
''' </summary>
Public Class clsLinqIncExpOneEnterprise
    Private mstrAccountId As String
    Private mdecEntSplitBal As Decimal
    Public Property EnterpriseSplitBalance() As Decimal
        Get
            Return mdecEntSplitBal
        End Get
        Set(ByVal value As Decimal)
            mdecEntSplitBal = value
        End Set
    End Property
    Public Property AccountId() As String
        Get
            Return mstrAccountId
        End Get
        Set(ByVal value As String)
            mstrAccountId = value
        End Set
    End Property
    ''' <summary>
    ''' Sets both fields at once. The parameterless constructor below leaves the id as Nothing and
    ''' the balance at zero.
    ''' </summary>
    Public Sub New(ByVal accountId As String, ByVal balance As Decimal)
        Me.mstrAccountId = accountId
        Me.mdecEntSplitBal = balance
    End Sub
    Public Sub New()

    End Sub

End Class
