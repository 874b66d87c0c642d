' Holds the controls and private state of a benchmarking form derived from frmBase: buttons, date
' editors and a results grid, plus account, enterprise and quantity-label fields grouped by the
' suffixes PUC, ASP, EM, FR and COP. Each suffix has its own Generated flag. Loading, refreshing
' and moving flags hold form state, and the moving flags pair with X positions.
Imports GARDENIA
Imports AEClasses
Imports AECommon
Imports AEExpert.AE_Classes

Partial Friend Class frmBenchmarking
    Inherits frmBase

    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents flxResultsPUC As agxFlexGridBenchmarking
    Friend WithEvents btnGenerate As GARDENIA.AEButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "VARIABLES"

    Friend WithEvents txtEndDateASP As GARDENIA.AEDateEdit
    Friend WithEvents txtStartDateASP As GARDENIA.AEDateEdit
    Friend WithEvents txtEndDateFR As GARDENIA.AEDateEdit
    ''' <summary>
    ''' Both DirtyHelperNew objects are created as field initializers, so they exist before the
    ''' constructor calls InitializeComponent.
    ''' </summary>
    Private WithEvents mobjDirtyHelper As DirtyHelperNew = New DirtyHelperNew
    Private WithEvents mobjDirtyTemp As DirtyHelperNew = New DirtyHelperNew
    Private mblnCriteria As Boolean = True

    Private mobjBenchmarking As clsGXBenchmarkingSettings

    Private mlstIncomePUC As List(Of clsGXAccounts)
    Private mlstExpensesPUC As List(Of clsGXAccounts)
    Private mlstExcludeAccountsPUC As List(Of String)
    Private mlstEnterprisePUC As List(Of clsGXEnterprises)
    Private mdicEnterpriseSplitsPUC As Dictionary(Of String, clsGXEnterpriseSplits)
    'Quantity:
    Private mstrQuantityLabelPUC As String

    Private mlstIncomeASP As List(Of clsGXAccounts)

    Private mlstExpenseCategoriesEM As List(Of GARDENIA.AEListItemString)
    Private mlstExpenseCategoryAccountsEM As List(Of clsGXAccounts)
    'Enterprises:
    Private mlstEnterpriseEM As List(Of clsGXEnterprises)

    Private mlstCurrentAssetsFR As List(Of clsGXAccounts)
    Private mlstCurrentLiabilitiesFR As List(Of clsGXAccounts)
    Private mlstCashEquivalentsFR As List(Of clsGXAccounts)

    'Quantity:
    Private mstrQuantityLabelCOP As String

    Private mintEditMode As glbConstants.genmEditMode

    ''' <summary>
    ''' mblnLoading starts True and mblnRefreshing starts False when the form is constructed.
    ''' </summary>
    Private mblnLoading As Boolean = True
    Private mblnRefreshing As Boolean = False

    ''' <summary>
    ''' One Generated flag per suffix, and all five start False.
    ''' </summary>
    Private mblnPUCGenerated As Boolean = False
    Private mblnASPGenerated As Boolean = False
    Private mblnEMGenerated As Boolean = False
    Private mblnFRGenerated As Boolean = False
    Private mblnCOPGenerated As Boolean = False

    Private mstrCurrentReportTitle As String

    Private mobjReports As New mgrGXReports

    ''' <summary>
    ''' Each moving flag has a matching Integer X field, which starts at zero by default.
    ''' </summary>
    Private mblnMovingEM As Boolean = False
    Private mintMovingXEM As Integer
    Private mblnMovingCOP As Boolean = False
    Private mintMovingXCOP As Integer

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Checking disposing releases the component container only on explicit disposal, not
        ' during finalization, and the Nothing check covers a form with no container; the base
        ' Dispose runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
