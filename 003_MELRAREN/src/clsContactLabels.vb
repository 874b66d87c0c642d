' Defines three ActiveReports section reports that print one mailing label per data record. They
' differ only in designer values such as column count, label height, control positions and
' margins. At report start, SetDataFields binds the name and address lines, creates hidden city,
' province and postal code fields, and saves the designed tops of the lines that can move, so it
' must run before any Format event. For each record, Detail1_Format resets those tops, pulls lines
' up over blank address lines and joins city, province and postal code into one line.
Imports System.Text
Imports MELRAREN.Reports

''' <summary>
''' Two-column sheet of 1.0 inch labels: the 11 inch page less the 0.5 inch top and bottom margins
''' leaves 10 inches, so 10 rows of two give 20 labels per page. Each column is about (8.094 −
''' 0.125) / 2 ≈ 3.98 inches wide, and KeepTogether keeps a label from splitting across pages.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Friend Class rptContactLabel8161
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptContactLabel8161))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblContactName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCityProvCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCityProvCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.ColumnCount = 2
        Me.Detail1.ColumnSpacing = 0.125!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblContactName, Me.txtAddress1, Me.lblCityProvCode, Me.txtAddress2})
        Me.Detail1.Height = 1.0!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'lblContactName
        '
        Me.lblContactName.Height = 0.2!
        Me.lblContactName.HyperLink = Nothing
        Me.lblContactName.Left = 0.094!
        Me.lblContactName.Name = "lblCardName"
        Me.lblContactName.Style = "ddo-char-set: 0; font-size: 12pt; font-family: Tahoma; white-space: nowrap; verti" & "cal-align: middle"
        Me.lblContactName.Text = "lblCardName"
        Me.lblContactName.Top = 0.09!
        Me.lblContactName.Width = 2.437!
        '
        'txtAddress1
        '
        Me.txtAddress1.Height = 0.2!
        Me.txtAddress1.Left = 0.094!
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Style = "ddo-char-set: 0; font-size: 12pt; font-family: Tahoma; white-space: nowrap; verti" & "cal-align: middle"
        Me.txtAddress1.Text = "Address1"
        Me.txtAddress1.Top = 0.294!
        Me.txtAddress1.Width = 2.438!
        '
        'lblCityProvCode
        '
        Me.lblCityProvCode.Height = 0.2!
        Me.lblCityProvCode.HyperLink = Nothing
        Me.lblCityProvCode.Left = 0.094!
        Me.lblCityProvCode.Name = "lblTownProvCode"
        Me.lblCityProvCode.Style = "ddo-char-set: 0; font-size: 12pt; font-family: Tahoma; white-space: nowrap; verti" & "cal-align: middle"
        Me.lblCityProvCode.Text = "lblTownProvCode"
        Me.lblCityProvCode.Top = 0.6840001!
        Me.lblCityProvCode.Width = 2.438!
        '
        'txtAddress2
        '
        Me.txtAddress2.Height = 0.2!
        Me.txtAddress2.Left = 0.094!
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Style = "font-size: 12pt; font-family: Tahoma; white-space: nowrap; vertical-align: middle;" & " ddo-char-set: 0"
        Me.txtAddress2.Text = "Address2"
        Me.txtAddress2.Top = 0.4940001!
        Me.txtAddress2.Width = 2.438!
        '
        'rptContactLabel8161
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.25!
        Me.PageSettings.Margins.Right = 0.13!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.094!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCityProvCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' The same control objects render every record; Detail1_Format repositions txtAddress2 and
    ''' lblCityProvCode and rewrites the label's text each time, while lblContactName and
    ''' txtAddress1 keep their designed places.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents lblContactName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblCityProvCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' These members go to utlReport in declaration order, Name = 0 through PostalCode = 5, so
    ''' reordering them changes the value passed for each control.
    ''' </summary>
    Protected Enum menmCols
        Name
        Address1
        Address2
        City
        Province
        PostalCode
    End Enum
    ' Fields added for formating
    Private mtxtCity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtProv As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtPostalCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ' designed positions of the lines that may be moved up
    Private msngAddress2Top As Single
    ''' <summary>
    ''' Both are captured once in SetDataFields, before any Format event has moved the controls, so
    ''' they keep the designed positions.
    ''' </summary>
    Private msngCityProvCodeTop As Single

    ''' <summary>
    ''' ReportStart fires before any record is formatted, so the hidden fields and saved tops exist
    ''' when Detail1_Format first reads them.
    ''' </summary>
    Private Sub rptContactLabel8161_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetDataFields()
    End Sub

    ''' <summary>
    ''' Runs once per record, before that label is drawn. If both address lines are blank,
    ''' txtAddress2 moves from 0.494 to txtAddress1's 0.294. The second test reads txtAddress2.Top
    ''' after that move, so lblCityProvCode also lands at 0.294, directly under the name. With only
    ''' Address2 blank, lblCityProvCode moves to 0.494.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim strProv As String = mtxtProv.AsString
        Dim strPostalCode As String = mtxtPostalCode.AsString
        Dim s As StringBuilder
        ' restore the designed positions before moving lines for this label
        txtAddress2.Top = msngAddress2Top
        ' Without these resets, a move made for one label with a blank line would carry over to
        ' every later label.
        lblCityProvCode.Top = msngCityProvCodeTop
        ' move Address2 up if Address1 is not present
        If txtAddress1.AsString.Length = 0 Then
            txtAddress2.Top = txtAddress1.Top
        End If
        ' move City/Prov/Code up if Address2 is not present
        If txtAddress2.AsString.Length = 0 Then
            lblCityProvCode.Top = txtAddress2.Top
        End If
        ' Parts are joined with two spaces. A separator is added only when the builder already
        ' holds text and the next part is non-empty. City "A", Province "B" and Code "C" give "A
        ' B  C"; an empty city gives "B  C"; all three empty leave the line blank.
        s = New StringBuilder
        With s
            s.Append(mtxtCity.AsString)
            s.AppendFormat("{0}{1}", If(.Length > 0 And strProv.Length > 0, "  ", String.Empty), strProv)
            s.AppendFormat("{0}{1}", If(.Length > 0 And strPostalCode.Length > 0, "  ", String.Empty), strPostalCode)
            ' The label is not bound to a column, so this text replaces its designed text on every
            ' record.
            lblCityProvCode.Text = .ToString
        End With
    End Sub

    ''' <summary>
    ''' The visible lines are bound through utlReport.SetField. The three parts of the combined line
    ''' get controls from CreateHiddenField, and those are kept in fields so Detail1_Format can read
    ''' them.
    ''' </summary>
    Private Sub SetDataFields()
        ' SetField certain fields
        utlReport.SetField(lblContactName, menmCols.Name, "")
        utlReport.SetField(txtAddress1, menmCols.Address1, "")
        utlReport.SetField(txtAddress2, menmCols.Address2, "")
        ' define private fields needed for formating
        mtxtCity = utlReport.CreateHiddenField(Detail1, menmCols.City, "")
        mtxtProv = utlReport.CreateHiddenField(Detail1, menmCols.Province, "")
        mtxtPostalCode = utlReport.CreateHiddenField(Detail1, menmCols.PostalCode, "")
        msngAddress2Top = txtAddress2.Top
        msngCityProvCodeTop = lblCityProvCode.Top
    End Sub
#Region " IAEActiveReport Implementation for cloning "
    ''' <summary>
    ''' MemberwiseClone is shallow, so the copy shares Detail1, every control and the hidden fields
    ''' with this instance; formatting one changes the controls the other draws with.
    ''' </summary>
    Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return DirectCast(MemberwiseClone(), rptContactLabel8161)
    End Function

    ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    ''' <summary>
    ''' Run reads the data source, raises ReportStart and then Format for each record, and fills
    ''' Document.
    ''' </summary>
    Sub agxRun() Implements IAEActiveReport.agxRun
        Run()
    End Sub

    ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(value As Object)
            DataSource = value
        End Set
    End Property
#End Region
End Class

''' <summary>
''' Three-column label sheet (30 labels of 1.0 by 2.625 inches): the rptContactLabel8161 layout
''' and logic with three narrower columns and 0.19 inch side margins.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Friend Class rptContactLabel8160
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptContactLabel8160))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblContactName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCityProvCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCityProvCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.ColumnCount = 3
        Me.Detail1.ColumnSpacing = 0.125!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblContactName, Me.txtAddress1, Me.lblCityProvCode, Me.txtAddress2})
        Me.Detail1.Height = 1.0!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'lblContactName
        '
        Me.lblContactName.Height = 0.2!
        Me.lblContactName.HyperLink = Nothing
        Me.lblContactName.Left = 0.094!
        Me.lblContactName.Name = "lblCardName"
        Me.lblContactName.Style = "ddo-char-set: 0; font-size: 12pt; font-family: Tahoma; white-space: nowrap; verti" & "cal-align: middle"
        Me.lblContactName.Text = "lblCardName"
        Me.lblContactName.Top = 0.09!
        Me.lblContactName.Width = 2.4!
        '
        'txtAddress1
        '
        Me.txtAddress1.Height = 0.2!
        Me.txtAddress1.Left = 0.094!
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Style = "ddo-char-set: 0; font-size: 12pt; font-family: Tahoma; white-space: nowrap; verti" & "cal-align: middle"
        Me.txtAddress1.Text = "Address1"
        Me.txtAddress1.Top = 0.294!
        Me.txtAddress1.Width = 2.4!
        '
        'lblCityProvCode
        '
        Me.lblCityProvCode.Height = 0.2!
        Me.lblCityProvCode.HyperLink = Nothing
        Me.lblCityProvCode.Left = 0.094!
        Me.lblCityProvCode.Name = "lblTownProvCode"
        Me.lblCityProvCode.Style = "ddo-char-set: 0; font-size: 12pt; font-family: Tahoma; white-space: nowrap; verti" & "cal-align: middle"
        Me.lblCityProvCode.Text = "lblTownProvCode"
        Me.lblCityProvCode.Top = 0.6840001!
        Me.lblCityProvCode.Width = 2.4!
        '
        'txtAddress2
        '
        Me.txtAddress2.Height = 0.2!
        Me.txtAddress2.Left = 0.094!
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Style = "font-size: 12pt; font-family: Tahoma; white-space: nowrap; vertical-align: middle;" & " ddo-char-set: 0"
        Me.txtAddress2.Text = "Address2"
        Me.txtAddress2.Top = 0.4940001!
        Me.txtAddress2.Width = 2.4!
        '
        'rptContactLabel8160
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.19!
        Me.PageSettings.Margins.Right = 0.19!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.125!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCityProvCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents lblContactName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblCityProvCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Protected Enum menmCols
        Name
        Address1
        Address2
        City
        Province
        PostalCode
    End Enum
    ' Fields added for formating
    Private mtxtCity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtProv As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtPostalCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ' designed positions of the lines that may be moved up
    Private msngAddress2Top As Single
    Private msngCityProvCodeTop As Single

    Private Sub rptContactLabel8160_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetDataFields()
    End Sub

    ''' <summary>
    ''' Same logic as rptContactLabel8161, with the same designed tops of 0.294, 0.494 and 0.684. A
    ''' label with both address lines blank shows the city line at 0.294; only the 2.4 inch control
    ''' width differs.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim strProv As String = mtxtProv.AsString
        Dim strPostalCode As String = mtxtPostalCode.AsString
        Dim s As StringBuilder
        ' restore the designed positions before moving lines for this label
        txtAddress2.Top = msngAddress2Top
        lblCityProvCode.Top = msngCityProvCodeTop
        ' move Address2 up if Address1 is not present
        If txtAddress1.AsString.Length = 0 Then
            txtAddress2.Top = txtAddress1.Top
        End If
        ' move City/Prov/Code up if Address2 is not present
        If txtAddress2.AsString.Length = 0 Then
            lblCityProvCode.Top = txtAddress2.Top
        End If
        s = New StringBuilder
        With s
            s.Append(mtxtCity.AsString)
            s.AppendFormat("{0}{1}", If(.Length > 0 And strProv.Length > 0, "  ", String.Empty), strProv)
            s.AppendFormat("{0}{1}", If(.Length > 0 And strPostalCode.Length > 0, "  ", String.Empty), strPostalCode)
            lblCityProvCode.Text = .ToString
        End With
    End Sub

    Private Sub SetDataFields()
        ' SetField certain fields
        utlReport.SetField(lblContactName, menmCols.Name, "")
        utlReport.SetField(txtAddress1, menmCols.Address1, "")
        utlReport.SetField(txtAddress2, menmCols.Address2, "")
        ' define private fields needed for formating
        mtxtCity = utlReport.CreateHiddenField(Detail1, menmCols.City, "")
        mtxtProv = utlReport.CreateHiddenField(Detail1, menmCols.Province, "")
        mtxtPostalCode = utlReport.CreateHiddenField(Detail1, menmCols.PostalCode, "")
        msngAddress2Top = txtAddress2.Top
        msngCityProvCodeTop = lblCityProvCode.Top
    End Sub
#Region " IAEActiveReport Implementation for cloning "
    Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return DirectCast(MemberwiseClone(), rptContactLabel8160)
    End Function

    ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    Sub agxRun() Implements IAEActiveReport.agxRun
        Run()
    End Sub

    ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(value As Object)
            DataSource = value
        End Set
    End Property
#End Region
End Class

''' <summary>
''' Two columns of 1.333 inch labels with 0.75 inch top and bottom margins. The remaining 11 − 1.5 =
''' 9.5 inches fits 7 whole rows (9.5 / 1.333 ≈ 7.1), giving 14 labels per page. Controls sit 0.14
''' inch from the column edge, and the name starts at 0.24.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Friend Class rptContactLabel8162
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptContactLabel8162))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblContactName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCityProvCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCityProvCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.ColumnCount = 2
        Me.Detail1.ColumnSpacing = 0.125!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblContactName, Me.txtAddress1, Me.lblCityProvCode, Me.txtAddress2})
        Me.Detail1.Height = 1.333!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'lblContactName
        '
        Me.lblContactName.Height = 0.2!
        Me.lblContactName.HyperLink = Nothing
        Me.lblContactName.Left = 0.14!
        Me.lblContactName.Name = "lblCardName"
        Me.lblContactName.Style = "ddo-char-set: 0; font-size: 12pt; font-family: Tahoma; white-space: nowrap; verti" & "cal-align: middle"
        Me.lblContactName.Text = "lblCardName"
        Me.lblContactName.Top = 0.24!
        Me.lblContactName.Width = 2.437!
        '
        'txtAddress1
        '
        Me.txtAddress1.Height = 0.2!
        Me.txtAddress1.Left = 0.14!
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Style = "ddo-char-set: 0; font-size: 12pt; font-family: Tahoma; white-space: nowrap; verti" & "cal-align: middle"
        Me.txtAddress1.Text = "Address1"
        Me.txtAddress1.Top = 0.4439999!
        Me.txtAddress1.Width = 2.438!
        '
        'lblCityProvCode
        '
        Me.lblCityProvCode.Height = 0.2!
        Me.lblCityProvCode.HyperLink = Nothing
        Me.lblCityProvCode.Left = 0.14!
        Me.lblCityProvCode.Name = "lblTownProvCode"
        Me.lblCityProvCode.Style = "ddo-char-set: 0; font-size: 12pt; font-family: Tahoma; white-space: nowrap; verti" & "cal-align: middle"
        Me.lblCityProvCode.Text = "lblTownProvCode"
        Me.lblCityProvCode.Top = 0.8339999!
        Me.lblCityProvCode.Width = 2.438!
        '
        'txtAddress2
        '
        Me.txtAddress2.Height = 0.2!
        Me.txtAddress2.Left = 0.14!
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Style = "font-size: 12pt; font-family: Tahoma; white-space: nowrap; vertical-align: middle;" & " ddo-char-set: 0"
        Me.txtAddress2.Text = "Address2"
        Me.txtAddress2.Top = 0.644!
        Me.txtAddress2.Width = 2.438!
        '
        'rptContactLabel8162
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.75!
        Me.PageSettings.Margins.Left = 0.25!
        Me.PageSettings.Margins.Right = 0.13!
        Me.PageSettings.Margins.Top = 0.75!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.094!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCityProvCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents lblContactName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblCityProvCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Protected Enum menmCols
        Name
        Address1
        Address2
        City
        Province
        PostalCode
    End Enum
    ' Fields added for formating
    Private mtxtCity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtProv As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtPostalCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ' designed positions of the lines that may be moved up
    Private msngAddress2Top As Single
    Private msngCityProvCodeTop As Single

    Private Sub rptContactLabel8162_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetDataFields()
    End Sub

    ''' <summary>
    ''' Same logic as the other label reports, with lower designed tops. A blank Address1 moves
    ''' txtAddress2 from 0.644 to 0.444, and if Address2 is also blank the city line follows to
    ''' 0.444. With only Address2 blank, the city line moves from 0.834 to 0.644.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim strProv As String = mtxtProv.AsString
        Dim strPostalCode As String = mtxtPostalCode.AsString
        Dim s As StringBuilder
        ' restore the designed positions before moving lines for this label
        txtAddress2.Top = msngAddress2Top
        lblCityProvCode.Top = msngCityProvCodeTop
        ' move Address2 up if Address1 is not present
        If txtAddress1.AsString.Length = 0 Then
            txtAddress2.Top = txtAddress1.Top
        End If
        ' move City/Prov/Code up if Address2 is not present
        If txtAddress2.AsString.Length = 0 Then
            lblCityProvCode.Top = txtAddress2.Top
        End If
        s = New StringBuilder
        With s
            s.Append(mtxtCity.AsString)
            s.AppendFormat("{0}{1}", If(.Length > 0 And strProv.Length > 0, "  ", String.Empty), strProv)
            s.AppendFormat("{0}{1}", If(.Length > 0 And strPostalCode.Length > 0, "  ", String.Empty), strPostalCode)
            lblCityProvCode.Text = .ToString
        End With
    End Sub

    Private Sub SetDataFields()
        ' SetField certain fields
        utlReport.SetField(lblContactName, menmCols.Name, "")
        utlReport.SetField(txtAddress1, menmCols.Address1, "")
        utlReport.SetField(txtAddress2, menmCols.Address2, "")
        ' define private fields needed for formating
        mtxtCity = utlReport.CreateHiddenField(Detail1, menmCols.City, "")
        mtxtProv = utlReport.CreateHiddenField(Detail1, menmCols.Province, "")
        mtxtPostalCode = utlReport.CreateHiddenField(Detail1, menmCols.PostalCode, "")
        msngAddress2Top = txtAddress2.Top
        msngCityProvCodeTop = lblCityProvCode.Top
    End Sub
#Region " IAEActiveReport Implementation for cloning "
    ''' <summary>
    ''' Returns a shallow copy that shares its controls and saved fields with the original, as in
    ''' the other label reports.
    ''' </summary>
    Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return DirectCast(MemberwiseClone(), rptContactLabel8162)
    End Function

    ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    Sub agxRun() Implements IAEActiveReport.agxRun
        Run()
    End Sub

    ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(value As Object)
            DataSource = value
        End Set
    End Property
#End Region
End Class
