' Grid report dialog for capital assets with four views chosen by option buttons: all, current,
' purchases and sales. All and Current span from the start of the first valid fiscal year to the
' end of the most recent one. Purchases and Sales use the fiscal year chosen in the combo, which
' is enabled only while one of those two options is checked. Every view goes through
' GenerateReport, which fetches rows and hands a filled grid to the report viewer, or shows a
' message and returns False when there is nothing. ShowReportQuiet runs the All view for one class
' number without reading the option buttons.
Option Explicit On
Option Strict On

Friend Class frmCapitalAssetRptDlg
    Inherits agxReportForm

#Region "Declarations"
    ''' <summary>
    ''' Default for the optional class-number argument of the GenerateReport helpers.
    ''' </summary>
    Private Const mcstrEmpty As String = ""
#End Region

#Region "Public Methods"

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Public Override Methods"

    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            Return agxReportForm.ReportStyle.Grid
        End Get
    End Property

    Public Overrides Function InitializeReport() As Boolean
        Try
            SetControls()
            LoadCombos()
            SetGuiStrings()
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    Private Sub SetControls()
        ' Current is the default view, which leaves the fiscal year combo unused until Purchases
        ' or Sales is chosen.
        optCurrent.Checked = True

    End Sub

    Private Sub LoadCombos()
        cboFiscalYear.AESetup()
    End Sub

    Public Overrides Function Generate() As Boolean
        ' Both entry points route to the grid path, so they produce the same result.
        Return GenerateGrid()
    End Function

    Public Overrides Function GenerateGrid() As Boolean
        ' The first checked option wins, tested in the order All, Current, Purchases, Sales; if
        ' none is checked, the function falls through and returns its default False.
        Select Case True
            Case optAll.Checked
                Return GenerateReportAll()
            Case optCurrent.Checked
                Return GenerateReportCurrent()
            Case optPurchases.Checked
                Return GenerateReportPurchases()
            Case optSales.Checked
                Return GenerateReportSales()
        End Select

    End Function

    ''' <summary>
    ''' All and Current share the same full date span and differ only in the report type they pass.
    ''' </summary>
    Private Function GenerateReportAll(Optional ByVal strClassNumber As String = mcstrEmpty) As Boolean
        Return GenerateReport( _
                               strClassNumber, _
                               mgrGXStatic.genmCapitalAssetReportType.All, _
                               mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin, _
                               mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd)
    End Function

    Private Function GenerateReportCurrent(Optional ByVal strClassNumber As String = mcstrEmpty) As Boolean
        Return GenerateReport( _
                              strClassNumber, _
                              mgrGXStatic.genmCapitalAssetReportType.Current, _
                              mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin, _
                              mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd)
    End Function
    Private Function GenerateReportPurchases(Optional ByVal strClassNumber As String = mcstrEmpty) As Boolean
        ' Purchases and Sales take their dates from the fiscal year record looked up by the
        ' combo's current value.
        Dim objFY As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(cboFiscalYear.AEValue)
        Return GenerateReport( _
                              strClassNumber, _
                              mgrGXStatic.genmCapitalAssetReportType.Purchases, _
                              objFY.FiscalYearBegin, _
                              objFY.FiscalYearEnd)
    End Function
    Private Function GenerateReportSales(Optional ByVal strClassNumber As String = mcstrEmpty) As Boolean
        Dim objFY As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(cboFiscalYear.AEValue)
        Return GenerateReport( _
                              strClassNumber, _
                              mgrGXStatic.genmCapitalAssetReportType.Sales, _
                              objFY.FiscalYearBegin, _
                              objFY.FiscalYearEnd)
    End Function

    ' main report generation
    Private Function GenerateReport(ByVal strClassNumber As String, _
                                    ByVal intShowAssets As mgrGXStatic.genmCapitalAssetReportType, _
                                    ByVal dteStart As Date, _
                                    ByVal dteEnd As Date) As Boolean
        Dim rpt As List(Of clsLinqCapitalAsset) = utlRptLinq.GetReportData_CapitalAssets(intShowAssets, dteStart, dteEnd, strClassNumber)
        ' An empty list and a Nothing list are treated the same way: a message is shown and False
        ' is returned.
        If rpt Is Nothing OrElse rpt.Count = 0 Then
            utlMsg.ShowMessage(-9501905)
            Return False
        End If

        ' The report type is passed to the grid fill as well as to the query, so both work from
        ' the same view.
        mfrmReportViewer.SetGridReport(utlRptGrids.FillGridCapitalAsset(rpt, intShowAssets))
        Return mfrmReportViewer.HasContent
    End Function
#End Region

    ''' <summary>
    ''' The result is discarded; if no rows are found, GenerateReport still shows its message.
    ''' </summary>
    Public Sub ShowReportQuiet(ByVal strClassNumber As String)
        GenerateReportAll(strClassNumber)
    End Sub

#Region "GuiStrings"

    Private Sub SetGuiStrings()
        optAll.Text = utlMsg.GetString(339470632)
        optPurchases.Text = utlMsg.GetString(-330314119)
        optSales.Text = utlMsg.GetString(-1923841947)
        optCurrent.Text = utlMsg.GetString(-2146376058)
        lblFiscalYear.Text = utlMsg.GetString(-224752247)
        grpShowCapitalAssets.Text = utlMsg.GetString(322743513)
    End Sub

#End Region

    ''' <summary>
    ''' One handler serves all four options and enables the fiscal year combo only for the two views
    ''' that read it.
    ''' </summary>
    Private Sub optCurrent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCurrent.CheckedChanged, optPurchases.CheckedChanged, optSales.CheckedChanged, optAll.CheckedChanged
        Select Case True
            Case optPurchases.Checked, optSales.Checked
                cboFiscalYear.Enabled = True

            Case Else
                cboFiscalYear.Enabled = False

        End Select
    End Sub
End Class
