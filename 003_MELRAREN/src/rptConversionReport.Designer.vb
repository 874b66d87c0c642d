<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptConversionReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents txtModule As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtError As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblReportHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPassOrFail As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents txtErrorExpMessage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblErrorExp As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents lblErrorTypeGroupHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents lblError As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblModule As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtFileLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptConversionReport))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblReportHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPassOrFail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtModule = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtError = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtErrorExpMessage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblErrorExp = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblErrorTypeGroupHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblError = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblModule = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtFileLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblReportHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassOrFail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtErrorExpMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblErrorExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblErrorTypeGroupHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReportHeader, Me.txtPassOrFail, Me.txtFileLocation})
        Me.PageHeader1.Height = 1.09375!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'lblReportHeader
        '
        Me.lblReportHeader.Height = 0.3125!
        Me.lblReportHeader.HyperLink = Nothing
        Me.lblReportHeader.Left = 0.0!
        Me.lblReportHeader.Name = "lblReportHeader"
        Me.lblReportHeader.Style = "font-size: 15.75pt; font-weight: bold; text-align: center"
        Me.lblReportHeader.Text = "Conversion Report"
        Me.lblReportHeader.Top = 0.0!
        Me.lblReportHeader.Width = 7.4375!
        '
        'txtPassOrFail
        '
        Me.txtPassOrFail.Height = 0.241!
        Me.txtPassOrFail.Left = 0.0!
        Me.txtPassOrFail.Name = "txtPassOrFail"
        Me.txtPassOrFail.Style = "font-size: 14.25pt; font-weight: bold; text-align: center"
        Me.txtPassOrFail.Text = "txtPassOrFail"
        Me.txtPassOrFail.Top = 0.396!
        Me.txtPassOrFail.Width = 7.437!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtModule, Me.txtID, Me.txtError})
        Me.Detail1.Height = 0.2291667!
        Me.Detail1.Name = "Detail1"
        '
        'txtModule
        '
        Me.txtModule.Height = 0.1875!
        Me.txtModule.Left = 0.0!
        Me.txtModule.Name = "txtModule"
        Me.txtModule.Text = "Module"
        Me.txtModule.Top = 0.0!
        Me.txtModule.Width = 1.24!
        '
        'txtID
        '
        Me.txtID.Height = 0.1875!
        Me.txtID.Left = 1.804!
        Me.txtID.Name = "txtID"
        Me.txtID.Text = "ID"
        Me.txtID.Top = 0.0!
        Me.txtID.Width = 0.7390001!
        '
        'txtError
        '
        Me.txtError.Height = 0.1875!
        Me.txtError.Left = 2.718!
        Me.txtError.Name = "txtError"
        Me.txtError.Text = "Error"
        Me.txtError.Top = 0.0!
        Me.txtError.Width = 4.7195!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Height = 0.0!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtErrorExpMessage, Me.lblErrorExp})
        Me.ReportFooter1.Height = 0.5208334!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'txtErrorExpMessage
        '
        Me.txtErrorExpMessage.Height = 0.2!
        Me.txtErrorExpMessage.Left = 0.0!
        Me.txtErrorExpMessage.Name = "txtErrorExpMessage"
        Me.txtErrorExpMessage.Text = "txtErrorExpMessage"
        Me.txtErrorExpMessage.Top = 0.25!
        Me.txtErrorExpMessage.Width = 7.437!
        '
        'lblErrorExp
        '
        Me.lblErrorExp.Height = 0.2!
        Me.lblErrorExp.HyperLink = Nothing
        Me.lblErrorExp.Left = 0.0!
        Me.lblErrorExp.Name = "lblErrorExp"
        Me.lblErrorExp.Style = "font-weight: bold"
        Me.lblErrorExp.Text = "!!Error Message:"
        Me.lblErrorExp.Top = 0.0!
        Me.lblErrorExp.Width = 7.437!
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblErrorTypeGroupHeader})
        Me.GroupHeader2.DataField = "MessageType"
        Me.GroupHeader2.Height = 0.25!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'lblErrorTypeGroupHeader
        '
        Me.lblErrorTypeGroupHeader.DataField = "MessageType"
        Me.lblErrorTypeGroupHeader.Height = 0.2!
        Me.lblErrorTypeGroupHeader.HyperLink = Nothing
        Me.lblErrorTypeGroupHeader.Left = 0.0!
        Me.lblErrorTypeGroupHeader.Name = "lblErrorTypeGroupHeader"
        Me.lblErrorTypeGroupHeader.Style = "font-size: 11.25pt; font-weight: bold"
        Me.lblErrorTypeGroupHeader.Text = "!!ErrorType"
        Me.lblErrorTypeGroupHeader.Top = 0.0!
        Me.lblErrorTypeGroupHeader.Width = 6.99!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0.0!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblError, Me.lblID, Me.lblModule})
        Me.GroupHeader1.Height = 0.2083333!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblError
        '
        Me.lblError.Height = 0.2!
        Me.lblError.HyperLink = Nothing
        Me.lblError.Left = 2.718!
        Me.lblError.Name = "lblError"
        Me.lblError.Style = "font-size: 11.25pt; font-weight: bold"
        Me.lblError.Text = "!!Message"
        Me.lblError.Top = 0.0!
        Me.lblError.Width = 4.719!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 1.804!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "font-size: 11.25pt; font-weight: bold"
        Me.lblID.Text = "!!ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 0.7390001!
        '
        'lblModule
        '
        Me.lblModule.Height = 0.2!
        Me.lblModule.HyperLink = Nothing
        Me.lblModule.Left = 0.0000002384186!
        Me.lblModule.Name = "lblModule"
        Me.lblModule.Style = "font-size: 11.25pt; font-weight: bold"
        Me.lblModule.Text = "!!Module"
        Me.lblModule.Top = 0.0!
        Me.lblModule.Width = 1.24!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.25!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'txtFileLocation
        '
        Me.txtFileLocation.Height = 0.241!
        Me.txtFileLocation.Left = 0.172!
        Me.txtFileLocation.Name = "txtFileLocation"
        Me.txtFileLocation.Style = "font-size: 9.75pt; font-weight: normal; text-align: center"
        Me.txtFileLocation.Text = "File location"
        Me.txtFileLocation.Top = 0.74!
        Me.txtFileLocation.Width = 7.125!
        '
        'rptConversionReport
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.46875!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblReportHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassOrFail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtErrorExpMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblErrorExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblErrorTypeGroupHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
