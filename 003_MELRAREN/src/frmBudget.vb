' Declares the budget form's controls and working state (date check-button lists, budget data and
' line lists, actual and budget totals, and state flags), and its Dispose releases the designer's
' component container before the base form cleans up.
Imports GARDENIA
Imports GARDENIA.Extensions
Imports GARDENIA.AEMath
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports MELRAREN.AEShared.Enums
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBudget
    Inherits frmBaseDevX
    Implements IAEForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if releasing the
        ' component container throws.
        Try
            ' The container is released only on an explicit Dispose and only when the designer
            ' created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblNetBudget As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblIncomeHeaderDifference As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblExpenseHeaderDifference As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNetDifference As DevExpress.XtraEditors.LabelControl
    Friend WithEvents mnuTree As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTreeTransactionReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents ckbFiscalYear As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnGenerate As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents btnGenerateGrid As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents cboDateType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lblDateType As DevExpress.XtraEditors.LabelControl

    Private mcolPastelGreen As Color = Color.FromArgb(218, 237, 211)
    Private mcolPastelRed As Color = Color.FromArgb(237, 213, 203)
    ''' <summary>
    ''' Each list starts empty when the form is constructed.
    ''' </summary>
    Private mlstDateControls As New List(Of CheckButton)
    Private mlstMonthControls As New List(Of CheckButton)
    Private mlstQuarterControls As New List(Of CheckButton)
    Private mlstYearControls As New List(Of CheckButton)
    Private mdicBudget As Dictionary(Of String, clsGXBudget)
    Private mlstBudgetLineIncome As List(Of clsLinqBudgetLine)
    Private mlstBudgetLineExpense As List(Of clsLinqBudgetLine)

    ''' <summary>
    ''' Starts True while the edit-mode and date-range flags start False.
    ''' </summary>
    Private mblnLoading As Boolean = True
    Private mblnInEditMode As Boolean = False
    ''' <summary>
    ''' These Decimal totals default to zero until assigned.
    ''' </summary>
    Private mdecIncomeActual, mdecIncomeBudget As Decimal
    Private mdecExpenseActual, mdecExpenseBudget As Decimal
    Private mdecNetActual, mdecNetBudget As Decimal

    Private mblnChangingDateRange As Boolean = False
    ''' <summary>
    ''' Holds Nothing until a button is assigned.
    ''' </summary>
    Private mckbActiveDate As CheckButton

    ''' <summary>
    ''' Field initialisers such as the colours and empty lists run before this body, so they already
    ''' exist when InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
