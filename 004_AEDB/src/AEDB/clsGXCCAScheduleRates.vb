' Holds one schedule rate entry, a class number with its maximum rate and maximum cost, set once
' in the constructor and exposed read-only.
Namespace AEDB
Class clsGXCCAScheduleRates
    Protected mstrClassNumber As System.String
    Protected mdecMaximumRate As Decimal
    Protected mdecMaximumCost As Decimal

    Public Sub New(ByVal strClassNumber As String, ByVal decMaximumRate As Decimal, ByVal decMaximumCost As Decimal)

        MyBase.New()

        mstrClassNumber = strClassNumber
        mdecMaximumRate = decMaximumRate
        mdecMaximumCost = decMaximumCost

    End Sub
    Public ReadOnly Property ClassNumber() As System.String
        Get
            Return mstrClassNumber
        End Get
    End Property
    Public ReadOnly Property MaximumRate() As Decimal
        Get
            Return mdecMaximumRate
        End Get
    End Property
    Public ReadOnly Property MaximumCost() As Decimal
        Get
            Return mdecMaximumCost
        End Get
    End Property
    Public Function Clone() As clsGXCCAScheduleRates
        ' MemberwiseClone copies the string reference and the two decimals; strings cannot be
        ' changed in place, so the copy behaves independently of the original.
        Return CType(Me.MemberwiseClone(), clsGXCCAScheduleRates)
    End Function
End Class
End Namespace
