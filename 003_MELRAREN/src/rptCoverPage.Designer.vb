Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.ComponentModel

Partial Class rptCoverPage
    Inherits SectionReport
    Implements IAEActiveReport
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtMessage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtFax As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPhone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAddress3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEmail As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer
	'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(rptCoverPage))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtMessage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPhone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddress3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Height = 0.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Visible = False
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.txtTitle, Me.txtMessage, Me.txtFax, Me.txtPhone, Me.txtAddress3, Me.txtAddress2, Me.txtAddress1, Me.txtName, Me.txtDate, Me.txtEmail, Me.Line4})
        Me.ReportHeader.Height = 8.0625!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Height = 6.914371!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.492126!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = ""
        Me.Label1.Top = 1.008858!
        Me.Label1.Width = 5.536418!
        '
        'txtTitle
        '
        Me.txtTitle.Height = 0.85!
        Me.txtTitle.HyperLink = Nothing
        Me.txtTitle.Left = 0.541!
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Style = "font-family: Arial; font-size: 18pt; font-weight: bold; text-align: center; verti" &
    "cal-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtTitle.Text = "Financial Statements"
        Me.txtTitle.Top = 2.759!
        Me.txtTitle.Width = 5.417!
        '
        'txtMessage
        '
        Me.txtMessage.CanGrow = False
        Me.txtMessage.Height = 1.505516!
        Me.txtMessage.Left = 0.5659449!
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Style = "font-family: Arial; font-size: 12pt; text-align: center; vertical-align: bottom;" &
    " ddo-char-set: 0"
        Me.txtMessage.Text = "Message"
        Me.txtMessage.Top = 6.337!
        Me.txtMessage.Width = 5.375!
        '
        'txtFax
        '
        Me.txtFax.CanGrow = False
        Me.txtFax.CanShrink = True
        Me.txtFax.Height = 0.1979167!
        Me.txtFax.Left = 0.5659449!
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; verti" &
    "cal-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.txtFax.Text = "Fax"
        Me.txtFax.Top = 5.610236!
        Me.txtFax.Width = 5.375!
        '
        'txtPhone
        '
        Me.txtPhone.CanGrow = False
        Me.txtPhone.CanShrink = True
        Me.txtPhone.Height = 0.2083333!
        Me.txtPhone.Left = 0.5659449!
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; verti" &
    "cal-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.txtPhone.Text = "Phone"
        Me.txtPhone.Top = 5.38878!
        Me.txtPhone.Width = 5.375!
        '
        'txtAddress3
        '
        Me.txtAddress3.CanGrow = False
        Me.txtAddress3.Height = 0.2165354!
        Me.txtAddress3.Left = 0.5659449!
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; verti" &
    "cal-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.txtAddress3.Text = "Address3"
        Me.txtAddress3.Top = 5.167323!
        Me.txtAddress3.Width = 5.375!
        '
        'txtAddress2
        '
        Me.txtAddress2.CanGrow = False
        Me.txtAddress2.CanShrink = True
        Me.txtAddress2.Height = 0.2165354!
        Me.txtAddress2.Left = 0.5659449!
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; verti" &
    "cal-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.txtAddress2.Text = "Address2"
        Me.txtAddress2.Top = 4.945866!
        Me.txtAddress2.Width = 5.375!
        '
        'txtAddress1
        '
        Me.txtAddress1.CanGrow = False
        Me.txtAddress1.CanShrink = True
        Me.txtAddress1.Height = 0.2165354!
        Me.txtAddress1.Left = 0.5659449!
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; verti" &
    "cal-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.txtAddress1.Text = "Address1"
        Me.txtAddress1.Top = 4.72441!
        Me.txtAddress1.Width = 5.375!
        '
        'txtName
        '
        Me.txtName.CanGrow = False
        Me.txtName.Height = 0.7!
        Me.txtName.Left = 0.541!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-family: Arial; font-size: 18pt; font-weight: bold; text-align: center; verti" &
    "cal-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtName.Text = "Name"
        Me.txtName.Top = 3.766!
        Me.txtName.Width = 5.417!
        '
        'txtDate
        '
        Me.txtDate.CanGrow = False
        Me.txtDate.Height = 0.2165354!
        Me.txtDate.Left = 0.5659449!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; verti" &
    "cal-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.txtDate.Text = "Date"
        Me.txtDate.Top = 6.053149!
        Me.txtDate.Width = 5.375!
        '
        'txtEmail
        '
        Me.txtEmail.CanGrow = False
        Me.txtEmail.CanShrink = True
        Me.txtEmail.Height = 0.2165354!
        Me.txtEmail.Left = 0.5659449!
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; verti" &
    "cal-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.txtEmail.Text = "Email"
        Me.txtEmail.Top = 5.807086!
        Me.txtEmail.Width = 5.375!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.4375!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 4.25!
        Me.Line4.Width = 0.0!
        Me.Line4.X1 = 0.4375!
        Me.Line4.X2 = 0.4375!
        Me.Line4.Y1 = 4.25!
        Me.Line4.Y2 = 4.25!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'rptCoverPage
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: " &
            "14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
