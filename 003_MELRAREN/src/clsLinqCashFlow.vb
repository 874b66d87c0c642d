''' <summary>
''' Holds one cash-flow row: a section key, five yearly amounts and a projected amount, plus a
''' second class that carries one transaction's ids, column, amount and section. Section reads back
''' as display text looked up through mgrGXStatic.StCashflowSection, not as the key that was stored.
''' SetProperty and IncrementProperty reach the amount properties by name through reflection. The
''' strings in years match the Year1 to Year5 property names, so a name taken from that array can be
''' passed straight to them. IsFlowZero tests whether every amount, the projected one included, is
''' zero.
''' </summary>
Public Class clsLinqCashFlow

    ''' <summary>
    ''' Shared by all instances. Each entry equals one Year property's name, in order, so index 0
    ''' addresses Year1 and index 4 addresses Year5 when passed to SetProperty or IncrementProperty.
    ''' </summary>
    Public Shared years() As String = {"Year1", "Year2", "Year3", "Year4", "Year5"}

    Public mstrSection As String

    Public Property Section() As String
        Get
            ' The getter does not echo the stored key. It looks the key up in StCashflowSection
            ' and calls GetDescription with "Total ". It then trims the result and applies proper
            ' case, so assigning a key and reading Section back gives a different string.
            Return StrConv(mgrGXStatic.StCashflowSection(mstrSection).GetDescription("Total ").Trim, VbStrConv.ProperCase)
        End Get
        Set(ByVal value As String)
            mstrSection = value
        End Set
    End Property

    Private mdecYear1 As Decimal
    Public Property Year1() As Decimal
        Get
            Return mdecYear1
        End Get
        Set(ByVal value As Decimal)
            mdecYear1 = value
        End Set
    End Property

    Private mdecYear2 As Decimal
    Public Property Year2() As Decimal
        Get
            Return mdecYear2
        End Get
        Set(ByVal value As Decimal)
            mdecYear2 = value
        End Set
    End Property

    Private mdecYear3 As Decimal
    Public Property Year3() As Decimal
        Get
            Return mdecYear3
        End Get
        Set(ByVal value As Decimal)
            mdecYear3 = value
        End Set
    End Property

    Private mdecYear4 As Decimal
    Public Property Year4() As Decimal
        Get
            Return mdecYear4
        End Get
        Set(ByVal value As Decimal)
            mdecYear4 = value
        End Set
    End Property

    Private mdecYear5 As Decimal
    Public Property Year5() As Decimal
        Get
            Return mdecYear5
        End Get
        Set(ByVal value As Decimal)
            mdecYear5 = value
        End Set
    End Property

    Private mdecProjected As Decimal
    Public Property Projected() As Decimal
        Get
            Return mdecProjected
        End Get
        Set(ByVal value As Decimal)
            mdecProjected = value
        End Set
    End Property

    Public Sub New(ByVal sectionId As String)
        mstrSection = sectionId
    End Sub

    ''' <summary>
    ''' Leaves mstrSection as Nothing until Section is assigned.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Sub SetProperty(ByVal Name As String, ByVal Value As Decimal)
        ' InvokeMember with SetProperty finds the property whose name matches Name and assigns
        ' Value to it on this instance. A name that matches no property throws at run time instead
        ' of failing to compile.
        GetType(clsLinqCashFlow).InvokeMember(Name, Reflection.BindingFlags.SetProperty, Nothing, Me, New Object() {Value})
    End Sub

    Public Sub IncrementProperty(ByVal name As String, ByVal Value As Decimal)
        With GetType(clsLinqCashFlow)
            ' Reads the property's current value by name, converts it with CDec and adds it to
            ' Value; the next line writes the sum back. For example, with Year2 at 150,
            ' IncrementProperty("Year2", 25) reads 150, makes Value 175 and stores 175.
            Value += CDec(.InvokeMember(name, Reflection.BindingFlags.GetProperty, Nothing, Me, New Object() {}))
            .InvokeMember(name, Reflection.BindingFlags.SetProperty, Nothing, Me, New Object() {Value})
        End With
    End Sub
    Public ReadOnly Property IsFlowZero() As Boolean
        Get
            ' Uses And rather than AndAlso, so all six comparisons run. Amounts are tested one by
            ' one, not summed, so Year1 = 5 with Year2 = -5 gives False.
            Return Year1 = 0 And Year2 = 0 And Year3 = 0 And Year4 = 0 And Year5 = 0 And Projected = 0
        End Get
    End Property

End Class

Public Class clsLinqCashFlowTransaction


    Private mstrTransactionId As String
    Public Property TransactionId() As String
        Get
            Return mstrTransactionId
        End Get
        Set(ByVal value As String)
            mstrTransactionId = value
        End Set
    End Property

    Private mstrAccountId As String
    Public Property AccountId() As String
        Get
            Return mstrAccountId
        End Get
        Set(ByVal value As String)
            mstrAccountId = value
        End Set
    End Property

    Private mstrColumn As String
    Public Property Column() As String
        Get
            Return mstrColumn
        End Get
        Set(ByVal value As String)
            mstrColumn = value
        End Set
    End Property

    Private mdecAmount As Decimal
    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal value As Decimal)
            mdecAmount = value
        End Set
    End Property

    Private mintAccountNumber As Integer
    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(ByVal value As Integer)
            mintAccountNumber = value
        End Set
    End Property

    Private mstrSection As String
    Public Property Section() As String
        Get
            Return mstrSection
        End Get
        Set(ByVal value As String)
            mstrSection = value
        End Set
    End Property
End Class
