' Lets the user build a five-year cash flow grid report on a base report form. InitializeReport
' localizes the option captions. GenerateGrid passes the two option check boxes to the data query
' and again to the grid builder, then hands the filled grid to the shared report viewer. The form
' uses the Grid style, so GenerateGrid does the work while Generate is empty.
Imports AEF.modUtility
Imports AEF.Structures
Imports DevExpress.Utils.Drawing


Partial Class frmCashFlow5YearRptDlg
    Inherits agxReportForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Microsoft generated code...not to be modified in code editor"

#End Region

#Region " Private Class - Data "

    ''' <summary>
    ''' Row shape holding a description, section and in/out tag, plus five actual amounts from four
    ''' years back up to the current year and one projected amount.
    ''' </summary>
    Private Class clsCashFlowRpt
        Public InOut As String
        Public Description As String
        Public Section As String
        Public YearMinus4Actual As Decimal
        Public YearMinus3Actual As Decimal
        Public YearMinus2Actual As Decimal
        Public YearMinus1Actual As Decimal
        Public YearActual As Decimal
        Public YearProjected As Decimal
    End Class

#End Region

#Region " Overriden Function "

    ''' <summary>
    ''' If caption setup throws, the error is recorded and the method returns False instead of True.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean

        Try
            SetGuiStrings()
        Catch Excep As Exception
            glbError.SetError(Excep, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            Return agxReportForm.ReportStyle.Grid
        End Get
    End Property

    Public Overrides Function GenerateGrid() As Boolean
        Dim rptData As List(Of clsLinqCashFlow)

        rptData = utlRptLinq.GetReportData_5YearCashFlow(chkShowCurrentYearProjected.Checked, chkShowZeroBalances.Checked)

        ' With no rows the user is told there is nothing to report, and the function exits
        ' returning the Boolean default, False.
        If rptData.Count <= 0 Then
            utlMsg.ShowMessage(CInt(utlMsgBase.Reports.ErRptNothingtodo), "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Exit Function
        End If

        mfrmReportViewer.SetGridReport(utlRptGrids.FillGrid5YearCashFlow(rptData, chkShowCurrentYearProjected.Checked))

        Return mfrmReportViewer.HasContent
    End Function

    Public Overrides Function Generate() As Boolean

    End Function

    Private Sub CashFlowRptDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Me.Icon IsNot Nothing Then
            Me.Icon = utlForm.icoIcon
        End If

    End Sub

    Private Sub SetGuiStrings()
        ' Only non-English sessions get replacement captions; in English the designer text stays.
        If Not prxLanguage.IsEnglish Then
            Me.chkShowCurrentYearProjected.Text = "Inclure la trésorerie prévue pour l'exercice en cours"
            Me.chkShowZeroBalances.Text = "Afficher les comptes avec des soldes nuls"
            Me.grpOptions.Text = "Options du rapport"
        End If
    End Sub

#End Region

End Class
