''' <summary>
''' Holds one set of rates, thresholds and maxima as public fields, tagged by Version and ID, for
''' other code to fill and read. Almost every member is a Decimal field with no logic: numbered
''' Rate/K/Over groups 1 to 8, surtax rate and threshold pairs 1 to 3, HSF values, Health groups 1
''' to 19, and assorted maxima and factors. Only two members compute anything: Year takes the
''' leading year from Version, and CPPCPP2MaxContribution adds the two maximum contributions.
''' </summary>
Friend Class clsCRA

    ''' <summary>
    ''' Version must be set before Year is read, because an unassigned String field is Nothing and
    ''' Year would then fail on Version.Length.
    ''' </summary>
    Public Version As String
    Public ID As String

    Public ReadOnly Property Year() As Integer
        Get
            ' An empty Version gives 0; otherwise the first four characters must be digits, e.g.
            ' "2024-01" gives 2024, while "24" throws from Substring and "v2024" throws from CInt.
            If Version.Length > 0 Then
                Year = CInt(Version.Substring(0, 4))
            Else
                Year = 0
            End If

        End Get
    End Property

    Public CPPMaxContribution As Decimal
    Public CPPRate As Decimal
    Public CPPBaseMaxContribution As Decimal
    Public CPPBaseRate As Decimal
    Public CPPBasicExemption As Decimal
    Public CPPEarningsMax As Decimal
    Public CPP2MaxContribution As Decimal
    Public CPP2Rate As Decimal
    Public CPP2EarningsMax As Decimal

    Public ReadOnly Property CPPCPP2MaxContribution() As Decimal
        Get
            ' This is the combined ceiling of both contribution tiers, e.g. 3,500.00 + 200.00 =
            ' 3,700.00, and it is recomputed on each read, so it follows later changes to either
            ' field.
            Return CPPMaxContribution + CPP2MaxContribution
        End Get
    End Property

    'EI
    Public EIMaxT4Contribution As Decimal
    Public EIPremiumRate As Decimal

    'Fed
    Public Basis As String
    ''' <summary>
    ''' Rate, K and Over with the same suffix form one group; the eight groups are separate fields
    ''' rather than an array, so each group is read and written by name.
    ''' </summary>
    Public Rate1 As Decimal
    Public K1 As Decimal
    Public Over1 As Decimal

    Public Rate2 As Decimal
    Public K2 As Decimal
    Public Over2 As Decimal

    Public Rate3 As Decimal
    Public K3 As Decimal
    Public Over3 As Decimal

    Public Rate4 As Decimal
    Public K4 As Decimal
    Public Over4 As Decimal

    Public Rate5 As Decimal
    Public K5 As Decimal
    Public Over5 As Decimal

    Public Rate6 As Decimal
    Public K6 As Decimal
    Public Over6 As Decimal

    Public Rate7 As Decimal
    Public K7 As Decimal
    Public Over7 As Decimal

    Public Rate8 As Decimal
    Public K8 As Decimal
    Public Over8 As Decimal

    'BC
    Public SurtaxRate1 As Decimal
    ''' <summary>
    ''' Each surtax rate pairs with the threshold of the same suffix.
    ''' </summary>
    Public SurtaxOver1 As Decimal
    Public SurtaxRate2 As Decimal
    Public SurtaxOver2 As Decimal
    Public SurtaxRate3 As Decimal
    Public SurtaxOver3 As Decimal

    ' HSFMin, HSFMax, HSFVariableBase and HSFVariableMultiplier
    ' are always used as a set during the same period.
    Public HSFUseMin As Decimal
    Public HSFMinRate As Decimal
    Public HSFUseMax As Decimal
    Public HSFMaxRate As Decimal

    Public HSFVariableBase As Decimal
    Public HSFVariableMultiplier As Decimal

    'Health
    Public HealthBase1 As Decimal
    Public HealthRate1 As Decimal
    Public HealthOver1 As Decimal
    Public HealthMax1 As Decimal

    Public HealthBase2 As Decimal
    Public HealthRate2 As Decimal
    Public HealthOver2 As Decimal
    Public HealthMax2 As Decimal

    Public HealthBase3 As Decimal
    Public HealthRate3 As Decimal
    Public HealthOver3 As Decimal
    Public HealthMax3 As Decimal

    Public HealthBase4 As Decimal
    Public HealthRate4 As Decimal
    Public HealthOver4 As Decimal
    Public HealthMax4 As Decimal

    Public HealthBase5 As Decimal
    Public HealthRate5 As Decimal
    Public HealthOver5 As Decimal
    Public HealthMax5 As Decimal

    Public HealthBase6 As Decimal
    Public HealthRate6 As Decimal
    Public HealthOver6 As Decimal
    Public HealthMax6 As Decimal

    Public HealthBase7 As Decimal
    Public HealthRate7 As Decimal
    Public HealthOver7 As Decimal
    Public HealthMax7 As Decimal

    Public HealthBase8 As Decimal
    Public HealthRate8 As Decimal
    Public HealthOver8 As Decimal
    Public HealthMax8 As Decimal

    Public HealthBase9 As Decimal
    Public HealthRate9 As Decimal
    Public HealthOver9 As Decimal
    Public HealthMax9 As Decimal

    Public HealthBase10 As Decimal
    Public HealthRate10 As Decimal
    Public HealthOver10 As Decimal
    Public HealthMax10 As Decimal

    Public HealthBase11 As Decimal
    Public HealthRate11 As Decimal
    Public HealthOver11 As Decimal
    Public HealthMax11 As Decimal

    Public HealthBase12 As Decimal
    Public HealthRate12 As Decimal
    Public HealthOver12 As Decimal
    Public HealthMax12 As Decimal

    Public HealthBase13 As Decimal
    Public HealthRate13 As Decimal
    Public HealthOver13 As Decimal
    Public HealthMax13 As Decimal

    Public HealthBase14 As Decimal
    Public HealthRate14 As Decimal
    Public HealthOver14 As Decimal
    Public HealthMax14 As Decimal

    Public HealthBase15 As Decimal
    Public HealthRate15 As Decimal
    Public HealthOver15 As Decimal
    Public HealthMax15 As Decimal

    Public HealthBase16 As Decimal
    Public HealthRate16 As Decimal
    Public HealthOver16 As Decimal
    Public HealthMax16 As Decimal

    Public HealthBase17 As Decimal
    Public HealthRate17 As Decimal
    Public HealthOver17 As Decimal
    Public HealthMax17 As Decimal

    Public HealthBase18 As Decimal
    Public HealthRate18 As Decimal
    Public HealthOver18 As Decimal
    Public HealthMax18 As Decimal

    Public HealthBase19 As Decimal
    Public HealthRate19 As Decimal
    Public HealthOver19 As Decimal
    Public HealthMax19 As Decimal

    Public SFactor As Decimal
    Public SFactor2 As Decimal
    Public SFactor3 As Decimal

    'PPIP
    Public PPIPMaxT4Contribution As Decimal
    Public PPIPPremiumRate As Decimal


    ''' <summary>
    ''' Nothing in this class checks ranges, so zero or negative values are stored as given.
    ''' </summary>
    Public CECRate As Decimal
    Public CECMax As Decimal
    Public IndexFactor As Decimal
    Public WCBMax As Decimal
    Public EIEarningsMax As Decimal
    Public PPIPEarningsMax As Decimal
End Class
