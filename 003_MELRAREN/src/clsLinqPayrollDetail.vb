''' <summary>
''' Holds one payroll detail line: a detail type, pay type, benefit and deduction IDs, description,
''' hours, rate, amount, year-to-date amount and a non-cash flag. The three ID setters turn Nothing
''' into String.Empty so readers can compare them after a set without a null check, though a fresh
''' instance still returns Nothing until each is assigned. Clone gives a copy that can be edited
''' without touching the original line.
''' </summary>
Public Class clsLinqPayrollDetail
	Inherits Object

	Private mstrPayDetailType As String
	Private mstrPayTypeId As String
	Private mstrBenefitId As String
	Private mstrDeductionId As String
	Private mstrDescription As String
	Private mdecHours As Decimal
	Private mdecRate As Decimal
	Private mdecAmount As Decimal
	Private mdecAmountYTD As Decimal
    Private mblnNonCashBenefit As Boolean

    Public Property DetailType() As String
        Get
            Return mstrPayDetailType
        End Get
        Set(ByVal value As String)
            mstrPayDetailType = value
        End Set
    End Property

    Public Property PayTypeId() As String
        Get
            Return mstrPayTypeId
        End Get
        Set(ByVal value As String)
            ' Example: setting Nothing stores String.Empty, so PayTypeId = "" is then True; other
            ' strings are kept exactly as given, without trimming.
            If value Is Nothing Then
                mstrPayTypeId = String.Empty
            Else
                mstrPayTypeId = value
            End If
        End Set
    End Property

    Public Property BenefitId() As String
        Get
            Return mstrBenefitId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrBenefitId = String.Empty
            Else
                mstrBenefitId = value
            End If
        End Set
    End Property

    Public Property DeductionId() As String
        Get
            Return mstrDeductionId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrDeductionId = String.Empty
            Else
                mstrDeductionId = value
            End If
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            mstrDescription = value
        End Set
    End Property

    Public Property Hours() As Decimal
        Get
            Return mdecHours
        End Get
        Set(ByVal value As Decimal)
            mdecHours = value
        End Set
    End Property

    Public Property Rate() As Decimal
        Get
            Return mdecRate
        End Get
        Set(ByVal value As Decimal)
            mdecRate = value
        End Set
    End Property

    ''' <summary>
    ''' Not computed from Hours and Rate; all three hold whatever the caller sets.
    ''' </summary>
    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal value As Decimal)
            mdecAmount = value
        End Set
    End Property

    Public Property AmountYTD() As Decimal
        Get
            Return mdecAmountYTD
        End Get
        Set(ByVal value As Decimal)
            mdecAmountYTD = value
        End Set
    End Property

    Public Property NonCashBenefit() As Boolean
        Get
            Return mblnNonCashBenefit
        End Get
        Set(ByVal value As Boolean)
            mblnNonCashBenefit = value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone copies every field, and since all of them are strings, decimals or a
    ''' boolean, changing a property on the copy leaves the original unchanged.
    ''' </summary>
    Public Function Clone() As clsLinqPayrollDetail
        Return Me.MemberwiseClone()
    End Function
End Class
