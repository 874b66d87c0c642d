''' <summary>
''' Holds one rate record: an effective date kept as text, minimum, maximum, base and variable
''' rates, payroll total bounds, and entity bookkeeping fields. It has no logic of its own.
''' </summary>
Friend Class HsfRate
    Public Property EffectiveDate As String

    Public Property MinRate As Decimal

    Public Property MaxRate As Decimal

    Public Property BaseRate As Decimal

    Public Property VariableRate As Decimal

    Public Property PayrollTotalMin As Decimal

    Public Property PayrollTotalMax As Decimal

#Region " Entity Properties"
    Public Property UpdatedBy As String
    Public Property Id As String
    Public Property CreatedAt As DateTimeOffset?
    Public Property UpdatedAt As DateTimeOffset?
    Public Property Deleted As Boolean
    Public Property Version As Byte()
#End Region

End Class
