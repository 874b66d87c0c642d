Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Extensibility.Data
Imports GrapeCity.ActiveReports.Extensibility.Document

''' <summary>
''' Prints one row per period, or only a footer of column sums when blnIsTotal is True.
''' </summary>
Public Class rptRL1Summary_StmtOfDuties
	Inherits SectionReport
	''' <summary>
	''' Set only by the constructor and read only by ReportStart, so an instance keeps one mode;
	''' printing the other mode needs a new instance.
	''' </summary>
	Dim mblnIsTotal As Boolean = False
	Public Sub New(Optional ByVal blnIsTotal As Boolean = False)
		' The base report must exist before InitializeComponent adds the sections and style rules
		' to it.
		MyBase.New()
		InitializeComponent()

		' ReportStart reads this flag, so it has to be set here before the report runs.
		mblnIsTotal = blnIsTotal
	End Sub

	Private Sub rptRL1Summary_StmtOfDuties_2024_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
		' Only one section prints: the per-period detail rows normally, or the footer of column
		' totals in total mode. The footer boxes sum their own data fields over all records, so
		' hiding the detail leaves the totals unchanged.
		Detail1.Visible = Not mblnIsTotal
		GroupFooter1.Visible = mblnIsTotal
	End Sub

#Region "ActiveReport Designer generated code"
    Protected Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptRL1Summary_StmtOfDuties))
		Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.lblPeriod = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtQPP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtQPIP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtIncomeTax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtHSF = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
		Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
		Me.txtTotalQPP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTotalQPIP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTotalIncomeTax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTotalHSF = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtGrandTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtQPP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtQPIP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtIncomeTax, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtHSF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTotalQPP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTotalQPIP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTotalIncomeTax, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTotalHSF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail1
		'
		Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPeriod, Me.txtQPP, Me.txtQPIP, Me.txtIncomeTax, Me.txtHSF, Me.txtTotal})
		Me.Detail1.Height = 0.1860236!
		Me.Detail1.Name = "Detail1"
		'
		'lblPeriod
		'
		Me.lblPeriod.DataField = "Period"
		Me.lblPeriod.Height = 0.16!
		Me.lblPeriod.HyperLink = Nothing
		Me.lblPeriod.Left = 0!
		Me.lblPeriod.Name = "lblPeriod"
		Me.lblPeriod.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
		Me.lblPeriod.Style = "font-size: 9pt; text-align: center; vertical-align: middle"
		Me.lblPeriod.Text = "lblPeriod"
		Me.lblPeriod.Top = 0.02519685!
		Me.lblPeriod.Width = 1.594488!
		'
		'txtQPP
		'
		Me.txtQPP.DataField = "QPP"
		Me.txtQPP.Height = 0.16!
		Me.txtQPP.Left = 1.594488!
		Me.txtQPP.Name = "txtQPP"
		Me.txtQPP.OutputFormat = resources.GetString("txtQPP.OutputFormat")
		Me.txtQPP.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtQPP.Text = "txtQPP"
		Me.txtQPP.Top = 0.02519685!
		Me.txtQPP.Width = 1.161417!
		'
		'txtQPIP
		'
		Me.txtQPIP.DataField = "QPIP"
		Me.txtQPIP.Height = 0.16!
		Me.txtQPIP.Left = 2.755906!
		Me.txtQPIP.Name = "txtQPIP"
		Me.txtQPIP.OutputFormat = resources.GetString("txtQPIP.OutputFormat")
		Me.txtQPIP.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtQPIP.Text = "txtQPIP"
		Me.txtQPIP.Top = 0.02519685!
		Me.txtQPIP.Width = 1.141732!
		'
		'txtIncomeTax
		'
		Me.txtIncomeTax.DataField = "IncomeTax"
		Me.txtIncomeTax.Height = 0.16!
		Me.txtIncomeTax.Left = 3.897638!
		Me.txtIncomeTax.Name = "txtIncomeTax"
		Me.txtIncomeTax.OutputFormat = resources.GetString("txtIncomeTax.OutputFormat")
		Me.txtIncomeTax.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtIncomeTax.Text = "txtIncomeTax"
		Me.txtIncomeTax.Top = 0.02519685!
		Me.txtIncomeTax.Width = 1.141732!
		'
		'txtHSF
		'
		Me.txtHSF.DataField = "HSF"
		Me.txtHSF.Height = 0.16!
		Me.txtHSF.Left = 5.039371!
		Me.txtHSF.Name = "txtHSF"
		Me.txtHSF.OutputFormat = resources.GetString("txtHSF.OutputFormat")
		Me.txtHSF.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtHSF.Text = "txtHSF"
		Me.txtHSF.Top = 0.02519685!
		Me.txtHSF.Width = 1.141732!
		'
		'txtTotal
		'
		Me.txtTotal.DataField = "Total"
		Me.txtTotal.Height = 0.16!
		Me.txtTotal.Left = 6.181103!
		Me.txtTotal.Name = "txtTotal"
		Me.txtTotal.OutputFormat = resources.GetString("txtTotal.OutputFormat")
		Me.txtTotal.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtTotal.Text = "txtTotal"
		Me.txtTotal.Top = 0.02519685!
		Me.txtTotal.Width = 1.141732!
		'
		'GroupHeader1
		'
		Me.GroupHeader1.Height = 0!
		Me.GroupHeader1.Name = "GroupHeader1"
		'
		'GroupFooter1
		'
		Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalQPP, Me.txtTotalQPIP, Me.txtTotalIncomeTax, Me.txtTotalHSF, Me.txtGrandTotal})
		Me.GroupFooter1.Height = 0.687!
		Me.GroupFooter1.Name = "GroupFooter1"
		'
		'txtTotalQPP
		'
		Me.txtTotalQPP.DataField = "QPP"
		Me.txtTotalQPP.Height = 0.16!
		Me.txtTotalQPP.Left = 1.594488!
		Me.txtTotalQPP.Name = "txtTotalQPP"
		Me.txtTotalQPP.OutputFormat = resources.GetString("txtTotalQPP.OutputFormat")
		Me.txtTotalQPP.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtTotalQPP.SummaryGroup = "GroupHeader1"
		Me.txtTotalQPP.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.txtTotalQPP.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtTotalQPP.Text = "txtTotalQPP"
		Me.txtTotalQPP.Top = 0!
		Me.txtTotalQPP.Width = 1.161417!
		'
		'txtTotalQPIP
		'
		Me.txtTotalQPIP.DataField = "QPIP"
		Me.txtTotalQPIP.Height = 0.16!
		Me.txtTotalQPIP.Left = 2.755906!
		Me.txtTotalQPIP.Name = "txtTotalQPIP"
		Me.txtTotalQPIP.OutputFormat = resources.GetString("txtTotalQPIP.OutputFormat")
		Me.txtTotalQPIP.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtTotalQPIP.SummaryGroup = "GroupHeader1"
		Me.txtTotalQPIP.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.txtTotalQPIP.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtTotalQPIP.Text = "txtTotalQPIP"
		Me.txtTotalQPIP.Top = 0!
		Me.txtTotalQPIP.Width = 1.141732!
		'
		'txtTotalIncomeTax
		'
		Me.txtTotalIncomeTax.DataField = "IncomeTax"
		Me.txtTotalIncomeTax.Height = 0.16!
		Me.txtTotalIncomeTax.Left = 3.897638!
		Me.txtTotalIncomeTax.Name = "txtTotalIncomeTax"
		Me.txtTotalIncomeTax.OutputFormat = resources.GetString("txtTotalIncomeTax.OutputFormat")
		Me.txtTotalIncomeTax.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtTotalIncomeTax.SummaryGroup = "GroupHeader1"
		Me.txtTotalIncomeTax.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.txtTotalIncomeTax.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtTotalIncomeTax.Text = "txtTotalIncomeTax"
		Me.txtTotalIncomeTax.Top = 0!
		Me.txtTotalIncomeTax.Width = 1.141732!
		'
		'txtTotalHSF
		'
		Me.txtTotalHSF.DataField = "HSF"
		Me.txtTotalHSF.Height = 0.16!
		Me.txtTotalHSF.Left = 5.039371!
		Me.txtTotalHSF.Name = "txtTotalHSF"
		Me.txtTotalHSF.OutputFormat = resources.GetString("txtTotalHSF.OutputFormat")
		Me.txtTotalHSF.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtTotalHSF.SummaryGroup = "GroupHeader1"
		Me.txtTotalHSF.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.txtTotalHSF.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtTotalHSF.Text = "txtTotalHSF"
		Me.txtTotalHSF.Top = 0!
		Me.txtTotalHSF.Width = 1.141732!
		'
		'txtGrandTotal
		'
		Me.txtGrandTotal.DataField = "Total"
		Me.txtGrandTotal.Height = 0.16!
		Me.txtGrandTotal.Left = 6.181103!
		Me.txtGrandTotal.Name = "txtGrandTotal"
		Me.txtGrandTotal.OutputFormat = resources.GetString("txtGrandTotal.OutputFormat")
		Me.txtGrandTotal.Style = "font-family: Arial; font-size: 9pt; text-align: right"
		Me.txtGrandTotal.SummaryGroup = "GroupHeader1"
		Me.txtGrandTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.txtGrandTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtGrandTotal.Text = "txtGrandTotal"
		Me.txtGrandTotal.Top = 0!
		Me.txtGrandTotal.Width = 1.141732!
		'
		'rptRL1Summary_StmtOfDuties
		'
		Me.PageSettings.PaperHeight = 11.0!
		Me.MasterReport = False
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.322835!
		Me.Sections.Add(Me.GroupHeader1)
		Me.Sections.Add(Me.Detail1)
		Me.Sections.Add(Me.GroupFooter1)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
		CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtQPP, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtQPIP, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtIncomeTax, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtHSF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTotalQPP, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTotalQPIP, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTotalIncomeTax, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTotalHSF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
	Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents lblPeriod As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents txtQPP As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' GroupHeader1 has zero height, no controls and no grouping field, so the group spans every
	''' record; its name is the SummaryGroup that the footer totals point to.
	''' </summary>
	Friend WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Friend WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	''' <summary>
	''' Each footer box reads the same data field as the detail box in its column and sums it over
	''' all records. For example, QPP values of 100 and 250 print 350.
	''' </summary>
	Friend WithEvents txtTotalQPP As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtQPIP As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtIncomeTax As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtHSF As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtTotalQPIP As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtTotalIncomeTax As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtTotalHSF As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' Sums the Total field of each record rather than adding the four footer boxes, so it equals
	''' the sum of the per-row totals.
	''' </summary>
	Private WithEvents txtGrandTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region

End Class
