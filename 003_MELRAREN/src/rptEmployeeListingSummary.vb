Option Strict Off
Option Explicit On
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document.Section
Imports MELRAREN.Reports
''' <summary>
''' Employee listing grouped by status, then tag, with one detail block of name, address, phone and
''' fax per employee.
''' </summary>
Class rptEmployeeListingSummary
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' PageHeader is zero height and prints nothing, so all per-page text is in PageFooter.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' The status band is 0.54 in tall. lblStatusGroupName sits between two horizontal rules, and
    ''' GroupHeader_Format rewrites its text each time a new status group starts.
    ''' </summary>
    Private WithEvents status As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' The zero-height tag header only drives grouping and prints nothing itself.
    ''' </summary>
    Private WithEvents tag As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' Detail is the one repeating band per employee. Its Format handler overwrites
    ''' lblLastFirstName and lblProvTown, so their designer text is only a placeholder.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Both group footers are zero height. Footers are added to Sections in reverse order of their
    ''' headers, so GroupFooter2 closes tag and GroupFooter1 closes status.
    ''' </summary>
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblStatusGroupName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTag As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPhone As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLastFirstName As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' TextBox1 to TextBox7 are bound to employee fields in SetDataFields at report start, not in
    ''' the designer.
    ''' </summary>
    Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblEmployeeNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblProvTown As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblFax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' subHeader has no report at design time. ReportHeader_Format assigns one before the band
    ''' prints.
    ''' </summary>
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    ''' <summary>
    ''' ReportInfo1, txtReportDate and rtfFooter are laid out across the page width by
    ''' FooterSetup_ReportStart.
    ''' </summary>
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Hidden fields hold values that only the Format handlers read, to build combined or
    ''' translated text.
    ''' </summary>
    Private mtxtGroupStatus As TextBox
    Private mtxtGroupTag As TextBox
    ''' <summary>
    ''' The first and last names are read only in Detail_Format, which joins them into one line.
    ''' </summary>
    Private mtxtDetailLastName As TextBox
    Private mtxtDetailFirstName As TextBox
    ''' <summary>
    ''' City and province are joined into lblProvTown in Detail_Format.
    ''' </summary>
    Private mtxtDetailCity As TextBox
    Private mtxtDetailProv As TextBox

	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptEmployeeListingSummary))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
		Me.lblTag = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblPhone = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblLastFirstName = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.lblEmployeeNumber = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.lblProvTown = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.lblFax = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
		Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
		Me.status = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.lblStatusGroupName = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
		Me.tag = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
		Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
		Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport
		Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo
		Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox
		CType(Me.lblTag, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPhone, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblLastFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEmployeeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblProvTown, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblFax, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblStatusGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTag, Me.lblPhone, Me.lblLastFirstName, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.lblEmployeeNumber, Me.TextBox4, Me.lblProvTown, Me.TextBox5, Me.lblFax, Me.TextBox6, Me.TextBox7})
		Me.Detail.Height = 1.364583!
		Me.Detail.Name = "Detail"
		'
		'lblTag
		'
		Me.lblTag.Height = 0.2!
		Me.lblTag.HyperLink = Nothing
		Me.lblTag.Left = 0!
		Me.lblTag.Name = "lblTag"
		Me.lblTag.Style = "font-weight: bold"
		Me.lblTag.Text = "Tag:"
		Me.lblTag.Top = 0!
		Me.lblTag.Width = 0.4675197!
		'
		'lblPhone
		'
		Me.lblPhone.Height = 0.17!
		Me.lblPhone.HyperLink = Nothing
		Me.lblPhone.Left = 3.9375!
		Me.lblPhone.Name = "lblPhone"
		Me.lblPhone.Style = "font-weight: bold; text-align: right"
		Me.lblPhone.Text = "Phone:"
		Me.lblPhone.Top = 0.7272729!
		Me.lblPhone.Width = 0.875!
		'
		'lblLastFirstName
		'
		Me.lblLastFirstName.Height = 0.17!
		Me.lblLastFirstName.HyperLink = Nothing
		Me.lblLastFirstName.Left = 0!
		Me.lblLastFirstName.Name = "lblLastFirstName"
		Me.lblLastFirstName.Style = ""
		Me.lblLastFirstName.Text = "lblLastFirstName"
		Me.lblLastFirstName.Top = 0.1968504!
		Me.lblLastFirstName.Width = 3.5625!
		'
		'TextBox1
		'
		Me.TextBox1.Height = 0.17!
		Me.TextBox1.Left = 0!
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Text = "Address1"
		Me.TextBox1.Top = 0.3636364!
		Me.TextBox1.Width = 3.5625!
		'
		'TextBox2
		'
		Me.TextBox2.Height = 0.17!
		Me.TextBox2.Left = 0!
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Text = "Address2"
		Me.TextBox2.Top = 0.5454546!
		Me.TextBox2.Width = 3.5625!
		'
		'TextBox3
		'
		Me.TextBox3.Height = 0.2!
		Me.TextBox3.Left = 0.492126!
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Style = "font-weight: bold"
		Me.TextBox3.Text = "Tag"
		Me.TextBox3.Top = 0!
		Me.TextBox3.Width = 0.625!
		'
		'lblEmployeeNumber
		'
		Me.lblEmployeeNumber.Height = 0.2!
		Me.lblEmployeeNumber.HyperLink = Nothing
		Me.lblEmployeeNumber.Left = 1.148376!
		Me.lblEmployeeNumber.Name = "lblEmployeeNumber"
		Me.lblEmployeeNumber.Style = "font-weight: bold; text-align: right"
		Me.lblEmployeeNumber.Text = "Number:"
		Me.lblEmployeeNumber.Top = 0!
		Me.lblEmployeeNumber.Width = 1.46875!
		'
		'TextBox4
		'
		Me.TextBox4.Height = 0.2!
		Me.TextBox4.Left = 2.617126!
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Style = "font-weight: bold"
		Me.TextBox4.Text = "EmployeeNumber"
		Me.TextBox4.Top = 0!
		Me.TextBox4.Width = 1.0!
		'
		'lblProvTown
		'
		Me.lblProvTown.Height = 0.17!
		Me.lblProvTown.HyperLink = Nothing
		Me.lblProvTown.Left = 0!
		Me.lblProvTown.Name = "lblProvTown"
		Me.lblProvTown.Style = ""
		Me.lblProvTown.Text = "lblProvTown"
		Me.lblProvTown.Top = 0.7272729!
		Me.lblProvTown.Width = 3.5625!
		'
		'TextBox5
		'
		Me.TextBox5.Height = 0.17!
		Me.TextBox5.Left = 0!
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.Text = "PostalCode"
		Me.TextBox5.Top = 0.9090909!
		Me.TextBox5.Width = 1.6875!
		'
		'lblFax
		'
		Me.lblFax.Height = 0.17!
		Me.lblFax.HyperLink = Nothing
		Me.lblFax.Left = 3.9375!
		Me.lblFax.Name = "lblFax"
		Me.lblFax.Style = "font-weight: bold; text-align: right"
		Me.lblFax.Text = "Fax:"
		Me.lblFax.Top = 0.9090909!
		Me.lblFax.Width = 0.875!
		'
		'TextBox6
		'
		Me.TextBox6.Height = 0.17!
		Me.TextBox6.Left = 4.875!
		Me.TextBox6.Name = "TextBox6"
		Me.TextBox6.Text = "Phone"
		Me.TextBox6.Top = 0.7272729!
		Me.TextBox6.Width = 1.1875!
		'
		'TextBox7
		'
		Me.TextBox7.Height = 0.17!
		Me.TextBox7.Left = 4.875!
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.Text = "Fax"
		Me.TextBox7.Top = 0.9090909!
		Me.TextBox7.Width = 1.1875!
		'
		'ReportHeader
		'
		Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
		Me.ReportHeader.Height = 1.042!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'ReportFooter
		'
		Me.ReportFooter.Height = 0!
		Me.ReportFooter.Name = "ReportFooter"
		'
		'PageHeader
		'
		Me.PageHeader.Height = 0!
		Me.PageHeader.Name = "PageHeader"
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
		Me.PageFooter.Height = 0.378!
		Me.PageFooter.Name = "PageFooter"
		'
		'status
		'
		Me.status.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Line2, Me.lblStatusGroupName})
		Me.status.Height = 0.5416667!
		Me.status.Name = "status"
		'
		'Line1
		'
		Me.Line1.Height = 0!
		Me.Line1.Left = 0!
		Me.Line1.LineWeight = 1!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 0.1363636!
		Me.Line1.Width = 7.5!
		Me.Line1.X1 = 0!
		Me.Line1.X2 = 7.5!
		Me.Line1.Y1 = 0.1363636!
		Me.Line1.Y2 = 0.1363636!
		'
		'Line2
		'
		Me.Line2.Height = 0!
		Me.Line2.Left = 0!
		Me.Line2.LineWeight = 1!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 0.4545455!
		Me.Line2.Width = 7.5625!
		Me.Line2.X1 = 0!
		Me.Line2.X2 = 7.5625!
		Me.Line2.Y1 = 0.4545455!
		Me.Line2.Y2 = 0.4545455!
		'
		'lblStatusGroupName
		'
		Me.lblStatusGroupName.Height = 0.2272728!
		Me.lblStatusGroupName.HyperLink = Nothing
		Me.lblStatusGroupName.Left = 0!
		Me.lblStatusGroupName.Name = "lblStatusGroupName"
		Me.lblStatusGroupName.Style = "font-size: 12pt; font-weight: bold"
		Me.lblStatusGroupName.Text = "lblStatusGroupName"
		Me.lblStatusGroupName.Top = 0.1818182!
		Me.lblStatusGroupName.Width = 3.25!
		'
		'GroupFooter1
		'
		Me.GroupFooter1.Height = 0!
		Me.GroupFooter1.Name = "GroupFooter1"
		'
		'tag
		'
		Me.tag.Height = 0!
		Me.tag.Name = "tag"
		'
		'GroupFooter2
		'
		Me.GroupFooter2.Height = 0!
		Me.GroupFooter2.Name = "GroupFooter2"
		'
		'subHeader
		'
		Me.subHeader.CloseBorder = False
		Me.subHeader.Height = 1.042!
		Me.subHeader.Left = 0!
		Me.subHeader.Name = "subHeader"
		Me.subHeader.Report = Nothing
		Me.subHeader.ReportName = "SubReport1"
		Me.subHeader.Top = 0!
		Me.subHeader.Width = 7.501!
		'
		'ReportInfo1
		'
		Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
		Me.ReportInfo1.Height = 0.188!
		Me.ReportInfo1.Left = 1.239!
		Me.ReportInfo1.Name = "ReportInfo1"
		Me.ReportInfo1.Style = "font-size: 9pt"
		Me.ReportInfo1.Top = 0.19!
		Me.ReportInfo1.Width = 1!
		'
		'txtReportDate
		'
		Me.txtReportDate.Height = 0.1875!
		Me.txtReportDate.Left = 0!
		Me.txtReportDate.Name = "txtReportDate"
		Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
		Me.txtReportDate.Text = "Date"
		Me.txtReportDate.Top = 0.19!
		Me.txtReportDate.Width = 1!
		'
		'rtfFooter
		'
		Me.rtfFooter.AutoReplaceFields = True
		Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0!)
		Me.rtfFooter.Height = 0.1800001!
		Me.rtfFooter.Left = 0!
		Me.rtfFooter.Name = "rtfFooter"
		Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
		Me.rtfFooter.Top = 0!
		Me.rtfFooter.Width = 2.224!
		'
		' rptEmployeeListingSummary
		'
		Me.MasterReport = False
		Me.PageSettings.DefaultPaperSize = False
		Me.PageSettings.Margins.Bottom = 0.5!
		Me.PageSettings.Margins.Left = 0.5!
		Me.PageSettings.Margins.Right = 0.5!
		Me.PageSettings.Margins.Top = 0.5!
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.479167!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.status)
		Me.Sections.Add(Me.tag)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.GroupFooter2)
		Me.Sections.Add(Me.GroupFooter1)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" & _
						"; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fon" & _
						"t-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" & _
						"t-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.lblTag, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPhone, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblLastFirstName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEmployeeNumber, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblProvTown, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblFax, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblStatusGroupName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub

    ''' <summary>
    ''' The constructor only builds the designer layout. Binding is deferred to ReportStart, so a
    ''' caller can set agxDataSource between construction and agxRun.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub SetDataFields()
        ' Sections group on a change in the bound field's value, so the data source must be sorted
        ' by status and then tag, or a group header repeats.
        utlReport.SetGroupHeader(status, clsGXEmployees.menmFields.Status)
        ' This holds the raw status code for each group. GroupHeader_Format reads it to look up
        ' display text.
        Me.mtxtGroupStatus = utlReport.CreateHiddenField(Me.status, clsGXEmployees.menmFields.Status, "")

        ' tag is added to Sections after status, so each tag group nests inside a status group.
        utlReport.SetGroupHeader(tag, clsGXEmployees.menmFields.Tag)
        Me.mtxtGroupTag = utlReport.CreateHiddenField(Me.tag, clsGXEmployees.menmFields.Tag, "")

        mtxtDetailLastName = utlReport.CreateHiddenField(Detail, clsGXEmployees.menmFields.LastName, "")
        mtxtDetailFirstName = utlReport.CreateHiddenField(Detail, clsGXEmployees.menmFields.FirstName, "")
        mtxtDetailCity = utlReport.CreateHiddenField(Detail, clsGXEmployees.menmFields.City, "")
        mtxtDetailProv = utlReport.CreateHiddenField(Detail, clsGXEmployees.menmFields.Province, "")

        ' TextBox3 shows the tag inside every detail block, because the tag group header itself is
        ' zero height.
        utlReport.SetField(TextBox1, clsGXEmployees.menmFields.Address1, "")
        utlReport.SetField(TextBox2, clsGXEmployees.menmFields.Address2, "")
        utlReport.SetField(TextBox3, clsGXEmployees.menmFields.Tag, "")
        utlReport.SetField(TextBox4, clsGXEmployees.menmFields.EmployeeNumber, "")
        utlReport.SetField(TextBox5, clsGXEmployees.menmFields.PostalCode, "")
        ' Phone and fax are bound here as stored values, and Detail_Format reformats them
        ' afterwards.
        utlReport.SetField(TextBox6, clsGXEmployees.menmFields.PhoneNumber, "")
        utlReport.SetField(TextBox7, clsGXEmployees.menmFields.FaxNumber, "")
    End Sub

    ''' <summary>
    ''' Captions and fields are set once, before any section formats.
    ''' </summary>
    Private Sub EmployeeProfileSummaryReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' The captions are replaced here, before any section formats. A later change would leave
        ' some pages with English labels.
        FillFrenchCaptions()
        SetDataFields()
    End Sub

    ''' <summary>
    ''' The status field holds a code, and this converts it to display text through the employee
    ''' status lookup.
    ''' </summary>
    Private Sub GroupHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles status.Format
        ' Format fires once per status group, so the lookup runs once per group and not once per
        ' employee.
        lblStatusGroupName.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.EmployeeStatus, AsString(Me.mtxtGroupStatus))
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim sLastName As String = AsString(Me.mtxtDetailLastName)
        Dim sFirstName As String = AsString(Me.mtxtDetailFirstName)
        ' With no name at all, a localized message fills the line. Otherwise the empty part is
        ' dropped, so "Last, First" appears only when both are present.
        If sLastName.Length = 0 And sFirstName.Length = 0 Then
            Me.lblLastFirstName.Text = utlMsg.GetString(-1240828169, "", "", "")
        ElseIf sLastName.Length = 0 Then
            ' For example, an empty last name with first name "Jane" prints just "Jane", with no
            ' leading comma.
            Me.lblLastFirstName.Text = sFirstName
        ElseIf sFirstName.Length = 0 Then
            Me.lblLastFirstName.Text = sLastName
        Else
            ' For example, "Smith" and "Jane" give "Smith, Jane".
            Me.lblLastFirstName.Text = sLastName & ", " & sFirstName
        End If
        ' The two parts are joined without checking for empty values. For example, "Ottawa" and
        ' "ON" give "Ottawa, ON".
        Me.lblProvTown.Text = AsString(Me.mtxtDetailCity) & ", " & AsString(Me.mtxtDetailProv)
        ' Runs at Format time, after the box has been filled from the data row, so it reformats
        ' the bound phone value.
        TextBox6.Text = AsPhoneNumberString(TextBox6)
        ' The fax box gets the same reformatting as the phone box, from the value it was just
        ' filled with.
        TextBox7.Text = AsPhoneNumberString(TextBox7)
    End Sub

    ''' <summary>
    ''' English captions come from the designer. Only these labels are replaced when the language is
    ''' not English.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        ' Any language other than English gets the French captions.
        If Not prxLanguage.IsEnglish() Then
            'these are labels, not handled by the multi-language project.
            lblTag.Text = "Code : "
            lblFax.Text = "Télec. : "
            lblPhone.Text = "Téléphone : "
            ' lblEmployeeNumber is right-aligned and ends at 1.148 + 1.469 = 2.617 in, where
            ' TextBox4 begins, so a longer caption grows leftward, not into the number.
            Me.lblEmployeeNumber.Text = "Numéro:"
        End If
    End Sub

#Region " IAgXReport Interface Implementation"

    Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is shallow, so the clone shares its sections, controls and data source
        ' with this report.
        Return CType(Me.MemberwiseClone, rptEmployeeListingSummary)
    End Function

    ''' <summary>
    ''' Document holds the rendered pages, so it is only populated once the report has run.
    ''' </summary>
    ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Me.Document
        End Get
    End Property

    ''' <summary>
    ''' Overloads is needed because SectionReport.Run already has overloads. This calls the
    ''' parameterless one.
    ''' </summary>
    Overloads Sub agxRun() Implements IAEActiveReport.agxRun
        MyBase.Run()
    End Sub

    ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return Me.State
        End Get
    End Property

    ''' <summary>
    ''' The source must be set before agxRun, because the fields are bound against it at
    ''' ReportStart.
    ''' </summary>
    Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return Me.DataSource
        End Get
        Set(ByVal Value As Object)
            Me.DataSource = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Builds a fresh shared-title subreport each time the report header formats.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Dim rptHead As New rptCommonHeaderSubReport()
        ' The report title comes from the message table, so it follows the current language.
        rptHead.ReportName = utlMsg.GetString(-99593644, "", "", "")
        ' Matches the body width: 8.5 in paper minus two 0.5 in margins gives about 7.5 in.
        rptHead.PrintWidth = Me.PrintWidth
        ' The one-element list gives the header subreport exactly one record to render.
        rptHead.agxDataSource = New clsLinqStringList() {New clsLinqStringList("")}
        ' A new header report replaces any earlier one each time the report header formats.
        Me.subHeader.Report = rptHead
    End Sub

    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' The footer is laid out against PrintWidth, which is 7.479 in here, so the page number
        ' and date line up with the body width.
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, Me.PrintWidth)
    End Sub

End Class
