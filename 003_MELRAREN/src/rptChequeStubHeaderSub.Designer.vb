Imports GrapeCity.ActiveReports.Document.Section

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptChequeStubHeaderSub
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptChequeStubHeaderSub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtChequeDateHeader = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCompanyInfoHeader = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayeeInfoHeader = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDocumentNumberHeader = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtChequeDateHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyInfoHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayeeInfoHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentNumberHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtChequeDateHeader, Me.txtCompanyInfoHeader, Me.txtPayeeInfoHeader, Me.txtDocumentNumberHeader})
        Me.Detail1.Height = 0.5!
        Me.Detail1.Name = "Detail1"
        '
        'txtChequeDateHeader
        '
        Me.txtChequeDateHeader.CanGrow = False
        Me.txtChequeDateHeader.Height = 0.24!
        Me.txtChequeDateHeader.Left = 0!
        Me.txtChequeDateHeader.Name = "txtChequeDateHeader"
        Me.txtChequeDateHeader.OutputFormat = resources.GetString("txtChequeDateHeader.OutputFormat")
        Me.txtChequeDateHeader.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; vertical-align: middle; d" &
    "do-char-set: 0"
        Me.txtChequeDateHeader.Text = "txtChequeDateHeader"
        Me.txtChequeDateHeader.Top = 0.24!
        Me.txtChequeDateHeader.Width = 2.0!
        '
        'txtCompanyInfoHeader
        '
        Me.txtCompanyInfoHeader.CanGrow = False
        Me.txtCompanyInfoHeader.Height = 0.24!
        Me.txtCompanyInfoHeader.Left = 0!
        Me.txtCompanyInfoHeader.Name = "txtCompanyInfoHeader"
        Me.txtCompanyInfoHeader.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; vertical-align: middle; d" &
    "do-char-set: 0"
        Me.txtCompanyInfoHeader.Text = "txtCompanyInfoHeader"
        Me.txtCompanyInfoHeader.Top = 0!
        Me.txtCompanyInfoHeader.Width = 6.0!
        '
        'txtPayeeInfoHeader
        '
        Me.txtPayeeInfoHeader.CanGrow = False
        Me.txtPayeeInfoHeader.Height = 0.24!
        Me.txtPayeeInfoHeader.Left = 2.0!
        Me.txtPayeeInfoHeader.Name = "txtPayeeInfoHeader"
        Me.txtPayeeInfoHeader.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; vertical-align: middle; d" &
    "do-char-set: 0"
        Me.txtPayeeInfoHeader.Text = "txtPayeeInfoHeader"
        Me.txtPayeeInfoHeader.Top = 0.24!
        Me.txtPayeeInfoHeader.Width = 5.5!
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
        'rptChequeStubHeaderSub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.500473!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; f" &
            "ont-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtChequeDateHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyInfoHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayeeInfoHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentNumberHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txtChequeDateHeader As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCompanyInfoHeader As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPayeeInfoHeader As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDocumentNumberHeader As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
