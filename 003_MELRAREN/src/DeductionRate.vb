''' <summary>
''' Holds one deduction rate record: type, province, name, effective dates as text, numeric limits
''' such as rate, maximum, constant and exemption, and entity bookkeeping fields. It has no logic,
''' and each constructor sets either identity alone or identity plus rate, maximum and constant.
''' </summary>
Friend Class DeductionRate
    Public Property Type As DeductionType
    Public Property Province As String
    Public Property EffectiveStartDate As String
    Public Property EffectiveEndDate As String
    Public Property Name As String
    ''' <summary>
    ''' Nullable but starts at zero, so the three-argument constructor leaves 0 here; it becomes
    ''' Nothing only when a caller passes or assigns Nothing.
    ''' </summary>
    Public Property Rate As Decimal? = 0.0D
    Public Property Max As Decimal
    Public Property Amount As Decimal
    Public Property MaxInsurableEarnings As Decimal
    Public Property Constant As Decimal
    Public Property Exemption As Decimal

#Region " Entity Properties"
    Public Property SubscriptionId As String
    Public Property UpdatedBy As String
    Public Property Id As String
    Public Property CreatedAt As DateTimeOffset?
    Public Property UpdatedAt As DateTimeOffset?
    Public Property Deleted As Boolean
    Public Property Version As Byte()
#End Region

    Public Sub New(type As DeductionType, province As String, name As String)
        Me.Type = type
        Me.Province = province
        Me.Name = name
    End Sub

    Public Sub New(type As DeductionType, province As String, name As String, rate As Decimal?, max As Decimal, constant As Decimal)
        Me.Type = type
        Me.Province = province
        Me.Name = name
        Me.Rate = rate
        Me.Max = max
        Me.Constant = constant
    End Sub
End Class
