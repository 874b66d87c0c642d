' Holds one capital-cost-allowance depreciation row as settable properties: schedule and
' fiscal-year keys, class and account IDs, balances, rates, purchase and disposal amounts, and
' asset details, with no behaviour of its own.
Option Strict On
Option Explicit On

Public Class clsLinqCCADepreciation

    Public Property CCAScheduleID As String

    Public Property FiscalYearID As String

    Public Property ClassNumber As String

    Public Property BookValueAccountID As String

    Public Property AccumulatedDepreciationAccountID As String

    Public Property BeginningBalance As Decimal

    Public Property UserDepreciationRate As Decimal

    Public Property MaximumCCADepreciationRate As Decimal

    Public Property Purchases As Decimal

    Public Property PurchasesDIEP As Decimal

    Public Property PurchasesAIIP As Decimal

    Public Property PurchasesAIIPPhaseOut As Decimal

    Public Property Disposals As Decimal

    Public Property DispositionsDIEP As Decimal

    ''' <summary>
    ''' Declared as nullable Integer, so it can be Nothing, unlike the other numeric properties,
    ''' which default to zero.
    ''' </summary>
    Public Property AuditNumber As Integer?

    Public Property AssetDescription As String

    Public Property PurchaseDate As Date

    Public Property VehicleCost As Decimal

End Class
