' Builds an aged accounts-payable section report. When the report starts, it translates column
' labels for non-English users, binds the detail and total text boxes to the aging columns of the
' bound data, and adds a hidden contact ID field. The report header fills a shared header
' subreport with the date range. When drill-downs are on, each detail row's supplier name gets a
' hyperlink built from that range and the row's contact ID. The interface members pass straight
' through to the report's own run, state, document and data source.
Imports GrapeCity.ActiveReports
Imports MELRAREN.Reports.modActiveReportsExtensions

Partial Friend Class rptAccountsPayableAged
    Inherits Global.GrapeCity.ActiveReports.SectionReport
	Implements IAEActiveReport

    ''' <summary>
    ''' Set only through DateRange and read in ReportHeader_Format and Detail_Format, so it must be
    ''' assigned before the report runs.
    ''' </summary>
    Private mobjDateRange As GARDENIA.AEDateRange
    ''' <summary>
    ''' Created in SetDataFields and read for each detail row to supply that row's contact ID to the
    ''' drill-down link.
    ''' </summary>
    Private mtxtDetailContactID As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public WriteOnly Property DateRange() As GARDENIA.AEDateRange
        Set(ByVal value As GARDENIA.AEDateRange)
            mobjDateRange = value
        End Set
    End Property


    Public Sub New()
        MyBase.New()
		InitializeComponent() 'Required by Designer

    End Sub

    Private Sub SetGuiStrings()
        ' English keeps the designer's label text, and only other languages overwrite it.
        If Not prxLanguage.IsEnglish Then
            lbl90Days.Text = "61 - 90 jours"
            lbl60Days.Text = "31 - 60 jours"
            lblOver90.Text = "Plus de 90"
            lblTotal.Text = "Total"
            lbl30Days.Text = "0 - 30 jours"
            lblSupplier.Text = "Fournisseur"
        End If
    End Sub

    Private Sub SetDataFields()
        utlReport.SetFieldCurrency(txt30Days, clsLinqAccountsPayableReceivableAged.enmCols.Days30, True, False)
        utlReport.SetFieldCurrency(txt60Days, clsLinqAccountsPayableReceivableAged.enmCols.Days60, True, False)
        utlReport.SetFieldCurrency(txt90Days, clsLinqAccountsPayableReceivableAged.enmCols.Days90, True, False)
        utlReport.SetFieldCurrency(txtOver90, clsLinqAccountsPayableReceivableAged.enmCols.Over90, True, False)
        utlReport.SetFieldCurrency(txtCurrentAmount, clsLinqAccountsPayableReceivableAged.enmCols.CurrentAmount, True, False)
        ' The total boxes reuse the detail columns, e.g. txtTotal30Days reads Days30 just as
        ' txt30Days does.
        utlReport.SetFieldCurrency(txtTotal30Days, clsLinqAccountsPayableReceivableAged.enmCols.Days30, True, False)
        utlReport.SetFieldCurrency(txtTotal60Days, clsLinqAccountsPayableReceivableAged.enmCols.Days60, True, False)
        utlReport.SetFieldCurrency(txtTotal90Days, clsLinqAccountsPayableReceivableAged.enmCols.Days90, True, False)
        utlReport.SetFieldCurrency(txtTotalOver90, clsLinqAccountsPayableReceivableAged.enmCols.Over90, True, False)
        utlReport.SetFieldCurrency(txtTotalAmount, clsLinqAccountsPayableReceivableAged.enmCols.CurrentAmount, True, False)
        utlReport.SetField(lblCardName, clsLinqAccountsPayableReceivableAged.enmCols.ReportName, "")
        ' The returned field is kept because Detail_Format reads it, so this must run on
        ' ReportStart before any detail row formats.
        mtxtDetailContactID = utlReport.CreateHiddenField(Detail, clsLinqAccountsPayableReceivableAged.enmCols.ContactID, "")
    End Sub

    Private Sub AgedAccountsPayableReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetGuiStrings()
        SetDataFields()
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The link is a semicolon-joined string of 10, the date range XML, the row's contact ID,
        ' then True and False as text.
        If utlReport.ShowDrillDowns Then
            'enable drill down
            lblCardName.HyperLink = CStr(10) & ";" & mobjDateRange.GetXML & ";" & mtxtDetailContactID.AsString() & ";" & True.ToString & ";" & False.ToString
        End If
    End Sub

    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is shallow, so the clone shares the date range object and control
        ' references with this report.
        Return DirectCast(Me.MemberwiseClone, rptAccountsPayableAged)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Me.Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Me.Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return Me.State
        End Get
    End Property

    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return Me.DataSource
        End Get
        Set(ByVal Value As Object)
            Me.DataSource = Value
        End Set
    End Property

	Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
		' A new header subreport is built each time the header formats, and its single data row
		' holds the date range text.
		Dim objsubHeader = New rptCommonHeaderSubReport
		objsubHeader.ReportName = utlMsg.GetString(1422462395, "", "", "")
		objsubHeader.PrintWidth = Me.PrintWidth
		objsubHeader.agxDataSource = New clsLinqStringList() {New clsLinqStringList(utlReport.DateRange(mobjDateRange))}
		Me.subHeader.Report = objsubHeader
	End Sub

	''' <summary>
	''' A second ReportStart handler that only places the footer, report info and report date across
	''' the print width.
	''' </summary>
	Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
		utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, Me.PrintWidth)
	End Sub

End Class
