' Collects options for a cash flow report and opens the resulting grid. The caller supplies the
' fiscal year, cash flow list and mode through write-only properties before the user clicks
' Generate. Loading fills in the localized captions and preselects the full-year option.
' Generating filters the list using the zero-row checkbox and an inventory-row preference, then
' builds and shows the grid.
Option Compare Binary
Option Explicit On
Option Strict On

Imports System.Collections.Generic

Friend Class frmCashFlowReportDlg
    Inherits MELRAREN.frmBase

    Private mobjYear As clsGXFiscalYears
    ''' <summary>
    ''' Holds the caller's list by reference; it is read only when a report is generated.
    ''' </summary>
    Private mlstCashFlow As List(Of clsGXCashFlow)

    Private mstrMode As String

    Public Sub New()
        utlForm.FixMathError()
        InitializeComponent()
    End Sub

#Region "Properties"
    Public WriteOnly Property FiscalYear() As clsGXFiscalYears
        Set(ByVal value As clsGXFiscalYears)
            mobjYear = value
        End Set
    End Property

    Public WriteOnly Property CashFlowList() As List(Of clsGXCashFlow)
        Set(ByVal value As List(Of clsGXCashFlow))
            mlstCashFlow = value
        End Set
    End Property

    Public WriteOnly Property Mode() As String
        Set(ByVal Value As String)
            mstrMode = Value
        End Set
    End Property


#End Region

#Region "Form Related Events"

    Private Sub CashFlowRptDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AESetupBase(Me)

        SetGUIStrings()
        ' The full-year default means the quarterly flag passed to the grid is False unless the
        ' user changes it.
        Me.optDateFullYear.Checked = True

        If Not (Me.Icon Is Nothing) Then
            Me.Icon = utlForm.icoIcon
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Always returns True. The grid is shown without blocking, so this dialog stays open.
    ''' </summary>
    Public Function GenerateReport() As Boolean
        Dim lstData As List(Of clsGXCashFlow)
        Dim frm As frmReportGrid2
        Dim bShowZero As Boolean

        bShowZero = Me.chkOptionsShowZero.Checked
        lstData = utlRptLinq.GetReportData_CashFlow(Me.mlstCashFlow, bShowZero, mgrGXPreferences.Settings.ShowCashFlowInventoryRows)
        ' The quarterly flag comes only from its option button, so the full-year option adds no
        ' separate branch.
        frm = utlRptGrids.FillGridCashFlow(lstData, Me.mstrMode, Me.optDateQuarterly.Checked, mgrGXPreferences.Settings.ShowCashFlowLastYearColumn, Me.mobjYear)
        frm.Show()
        Return True

    End Function

#Region "Form Related Events"

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        ' The return value is ignored, and the dialog stays open for further reports.
        Me.GenerateReport()
    End Sub

#End Region


#Region "Form Support and Setup"

    ''' <summary>
    ''' Each caption is looked up by a numeric message key with three empty extra arguments.
    ''' </summary>
    Private Sub SetGUIStrings()

        Me.Text = utlMsg.GetString(469668588, "", "", "")
        Me.grpDate.Text = utlMsg.GetString(-1989278247, "", "", "")
        Me.btnCancel.Text = utlMsg.GetString(-194515048, "", "", "")
        Me.btnGenerate.Text = utlMsg.GetString(1246663603, "", "", "")
        Me.optDateFullYear.Text = utlMsg.GetString(1391547999, "", "", "")
        Me.optDateQuarterly.Text = utlMsg.GetString(360087946, "", "", "")
        Me.chkOptionsShowZero.Text = utlMsg.GetString(81516345, "", "", "")

    End Sub

#End Region


End Class
