''' <summary>
''' Holds one immutable rate entry: an effective date, a class number, a maximum rate and a maximum
''' cost. The constructor sets all four once, and they are exposed only through read-only
''' properties. Nothing here validates, rounds or trims the values, so callers get back exactly what
''' was passed in, including a Nothing class number.
''' </summary>
Friend Class clsGXCCAScheduleRates
    Protected mdtmEffectiveDate As Date
    Protected mstrClassNumber As String
    Protected mdecMaximumRate As Decimal
    Protected mdecMaximumCost As Decimal

    Public ReadOnly Property EffectiveDate As Date
        Get
            Return Me.mdtmEffectiveDate
        End Get
    End Property

    Public ReadOnly Property ClassNumber As String
        Get
            Return Me.mstrClassNumber
        End Get
    End Property

    Public ReadOnly Property MaximumRate As Decimal
        Get
            Return Me.mdecMaximumRate
        End Get
    End Property

    Public ReadOnly Property MaximumCost As Decimal
        Get
            Return Me.mdecMaximumCost
        End Get
    End Property

    Public Sub New(ByVal dtmEffectiveDate As Date, ByVal strClassNumber As String,
                   ByVal decMaximumRate As Decimal, ByVal decMaximumCost As Decimal)

        Me.mdtmEffectiveDate = dtmEffectiveDate
        Me.mstrClassNumber = strClassNumber
        Me.mdecMaximumRate = decMaximumRate
        Me.mdecMaximumCost = decMaximumCost
    End Sub

End Class
