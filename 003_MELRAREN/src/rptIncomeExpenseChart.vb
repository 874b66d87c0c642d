' Produces a printable income and expense chart report: the caller passes in a ready-made chart
' image plus header strings through write-only properties, then runs the report. When the report
' starts, it localizes the warning label and sets up the shared footer. As the report header
' formats, it builds a common header subreport from the stored title, date, accounting method and
' enterprise names. For that reason, every property must be set before the report runs, since the
' values are read only during formatting.
Imports GrapeCity.ActiveReports.Document
Imports System.ComponentModel

Friend Class rptIncomeExpenseChart
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Private mintReportStyle As Integer
    Private mblnIsCashAccounting As Boolean
    Private mstrAccountingMethod As String
    Private mstrEnterpriseNames As String
    Private mstrDateString As String
    ''' <summary>
    ''' This is filled in only by the ReportStyle setter. If that setter is never called, the title
    ''' stays Nothing.
    ''' </summary>
    Private mstrTitle As String

    Public Sub New()
        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

    End Sub

    Public WriteOnly Property Image() As System.Drawing.Image
        Set(Value As System.Drawing.Image)
            Me.picChart.Image = Value

        End Set
    End Property

    Public WriteOnly Property ReportStyle() As Integer
        Set(Value As Integer)
            mintReportStyle = Value
            ' Only three style values produce a title. For example, rptYTDIncomeExpense selects
            ' the year-to-date income statement caption. Any other value leaves the earlier title
            ' in place.
            Select Case mintReportStyle
                Case reportStyles.rptAccountPeriodIncomeExpense
                    mstrTitle = utlMsg.GetString(LanguageID.FinStatements_Formatting_IncomeStmtMonthly, "", "", "")
                Case reportStyles.rptYTDIncomeExpense
                    mstrTitle = utlMsg.GetString(LanguageID.FinStatements_Formatting_IncomeStmtYTD, "", "", "")
                Case reportStyles.rptFiscalYearIncomeExpense
                    mstrTitle = utlMsg.GetString(LanguageID.FinStatements_Formatting_IncomeStmtFiscalY, "", "", "")
            End Select
        End Set
    End Property

    Public WriteOnly Property EnterpriseNames() As String
        Set(Value As String)
            mstrEnterpriseNames = Value
        End Set
    End Property

    Public WriteOnly Property DateStr() As String
        Set(Value As String)
            mstrDateString = Value
        End Set
    End Property

    Public WriteOnly Property AccountingMethod() As String
        Set(Value As String)
            mstrAccountingMethod = Value
        End Set
    End Property

    Public WriteOnly Property IsCashAccounting() As Boolean
        Set(Value As Boolean)
            mblnIsCashAccounting = Value
        End Set
    End Property

    Private Sub SetGuiStrings()
        ' In English the label keeps its designer text. Every other language gets the replacement
        ' notice.
        If Not prxLanguage.IsEnglish() Then
            lblWarningMsg.Text = "REMARQUE : Les gains en capital, les pertes en capital et l'amortissement des immobilisations ne sont pas inclus dans ce graphique."
        End If
    End Sub

    Private Sub IncomeExpenseChartReport_ReportStart(
                sender As Object, e As EventArgs) Handles Me.ReportStart
        SetGuiStrings()
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

    End Sub


#Region "IAEActiveReport Implementation"

    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone makes a shallow copy, so the clone shares its controls, sections and
        ' field values with this instance.
        Return CType(Me.MemberwiseClone, rptIncomeExpenseChart)

    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return MyBase.Document

        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Call Run()

    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return MyBase.State
        End Get
    End Property

    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return MyBase.DataSource
        End Get
        Set(Value As Object)
            MyBase.DataSource = Value
        End Set
    End Property

#End Region

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' A new header subreport is built on every header format, so it always shows the current
        ' field values instead of a cached copy.
        Dim rptSubReport As New rptCommonHeaderSubReport
        rptSubReport.ReportName = mstrTitle
        rptSubReport.PrintWidth = Me.PrintWidth
        ' The three single-string rows go in the order date, accounting method, enterprise names,
        ' which is the order the header subreport receives them.
        rptSubReport.agxDataSource = New clsLinqStringList() {New clsLinqStringList(mstrDateString),
                                                              New clsLinqStringList(mstrAccountingMethod),
                                                              New clsLinqStringList(mstrEnterpriseNames)}
        Me.subHeader.Report = rptSubReport

    End Sub

    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' The footer is sized to this report's PrintWidth, so any width change must happen before
        ' ReportStart fires.
        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, Me.PrintWidth)
    End Sub
End Class
