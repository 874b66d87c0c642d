Imports GrapeCity.ActiveReports.Document.Section

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptChequeStubHeaderPayrollSub
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents txtChequeDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCompanyInfoHeader As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPayeeInfoHeader As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDocumentNumberHeader As GrapeCity.ActiveReports.SectionReportModel.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptChequeStubHeaderPayrollSub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtChequeDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCompanyInfoHeader = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayeeInfoHeader = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDocumentNumberHeader = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayPeriod = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtChequeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyInfoHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayeeInfoHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentNumberHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtChequeDate, Me.txtCompanyInfoHeader, Me.txtPayeeInfoHeader, Me.txtDocumentNumberHeader, Me.txtPayPeriod})
        Me.Detail1.Height = 0.5!
        Me.Detail1.Name = "Detail1"
        '
        'txtChequeDate
        '
        Me.txtChequeDate.CanGrow = False
        Me.txtChequeDate.Height = 0.24!
        Me.txtChequeDate.Left = 4.0!
        Me.txtChequeDate.Name = "txtChequeDate"
        Me.txtChequeDate.OutputFormat = resources.GetString("txtChequeDate.OutputFormat")
        Me.txtChequeDate.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; verti" &
    "cal-align: middle; ddo-char-set: 1"
        Me.txtChequeDate.Text = "txtChequeDate"
        Me.txtChequeDate.Top = 0!
        Me.txtChequeDate.Width = 2.75!
        '
        'txtCompanyInfoHeader
        '
        Me.txtCompanyInfoHeader.CanGrow = False
        Me.txtCompanyInfoHeader.Height = 0.24!
        Me.txtCompanyInfoHeader.Left = 0!
        Me.txtCompanyInfoHeader.Name = "txtCompanyInfoHeader"
        Me.txtCompanyInfoHeader.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.txtCompanyInfoHeader.Text = "txtCompanyInfoHeader"
        Me.txtCompanyInfoHeader.Top = 0.004!
        Me.txtCompanyInfoHeader.Width = 4.0!
        '
        'txtPayeeInfoHeader
        '
        Me.txtPayeeInfoHeader.CanGrow = False
        Me.txtPayeeInfoHeader.Height = 0.24!
        Me.txtPayeeInfoHeader.Left = 0!
        Me.txtPayeeInfoHeader.Name = "txtPayeeInfoHeader"
        Me.txtPayeeInfoHeader.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.txtPayeeInfoHeader.Text = "txtPayeeInfoHeader"
        Me.txtPayeeInfoHeader.Top = 0.214!
        Me.txtPayeeInfoHeader.Width = 4.000001!
        '
        'txtDocumentNumberHeader
        '
        Me.txtDocumentNumberHeader.CanGrow = False
        Me.txtDocumentNumberHeader.Height = 0.188!
        Me.txtDocumentNumberHeader.Left = 6.625!
        Me.txtDocumentNumberHeader.Name = "txtDocumentNumberHeader"
        Me.txtDocumentNumberHeader.Style = "font-family: Courier New; font-size: 12pt; font-weight: bold; text-align: right;" &
    " vertical-align: middle; ddo-char-set: 0"
        Me.txtDocumentNumberHeader.Text = "100"
        Me.txtDocumentNumberHeader.Top = 0!
        Me.txtDocumentNumberHeader.Width = 0.875!
        '
        'txtPayPeriod
        '
        Me.txtPayPeriod.CanGrow = False
        Me.txtPayPeriod.Height = 0.24!
        Me.txtPayPeriod.Left = 4.0!
        Me.txtPayPeriod.Name = "txtPayPeriod"
        Me.txtPayPeriod.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; vertic" &
    "al-align: middle; ddo-char-set: 1"
        Me.txtPayPeriod.Text = "txtPayPeriodDate"
        Me.txtPayPeriod.Top = 0.214!
        Me.txtPayPeriod.Width = 2.75!
        '
        'rptChequeStubHeaderPayrollSub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; f" &
            "ont-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtChequeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyInfoHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayeeInfoHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentNumberHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txtPayPeriod As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
