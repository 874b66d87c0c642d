' Builds an ActiveReports section report of account references, grouped first by account section
' and then by the Col1 value. At ReportStart the columns and both groups are bound, and a hidden
' field holding the section value is created in the outer group header. Every Format handler reads
' that hidden field. GroupHeader1 relabels the column headings per section, while GroupHeader2 and
' Detail share mstrCurrentCol2value and blnPrintAcct to blank values already shown for the group.
' Detail_BeforePrint then attaches general-ledger drill-downs using the fiscal year and cash
' setting, which callers set through the write-only properties before running.
Imports GrapeCity.ActiveReports
Imports MELRAREN.Reports

Friend Class rptAccountReference
    Implements IAEActiveReport

    ''' <summary>
    ''' Chooses the cash or the non-cash drill-down type in Detail_BeforePrint; it is False unless
    ''' IsCash is set.
    ''' </summary>
    Private mblnCash As Boolean
    ''' <summary>
    ''' Created by SetDataFields on GroupHeader1 and bound to AccountSection; all Format handlers
    ''' cast its value to enmSection, so it must exist before any section formats.
    ''' </summary>
    Private mtxtGroupSection As SectionReportModel.TextBox
    ''' <summary>
    ''' Col2 value captured by GroupHeader2 at the start of each Col1 group; Detail_Format compares
    ''' each row against it and never updates it within the group.
    ''' </summary>
    Private mstrCurrentCol2value As String
    Private WithEvents ReportHeader As SectionReportModel.ReportHeader
    Private WithEvents PageHeader As SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As SectionReportModel.GroupHeader
    Private WithEvents Detail As SectionReportModel.Detail
    Private WithEvents GroupFooter1 As SectionReportModel.GroupFooter
    Private WithEvents PageFooter As SectionReportModel.PageFooter
    Private WithEvents ReportFooter As SectionReportModel.ReportFooter
    Private lblCol1 As SectionReportModel.Label
    Private lblCol2 As SectionReportModel.Label
    Private lblCol3 As SectionReportModel.Label
    Private lblCol4 As SectionReportModel.Label
    Private Line1 As SectionReportModel.Line
    Private Line2 As SectionReportModel.Line
    Private lblSection As SectionReportModel.Label
    Private txtCol1 As SectionReportModel.TextBox
    Private txtCol2 As SectionReportModel.TextBox
    Private txtCol3 As SectionReportModel.TextBox
    Private txtCol4 As SectionReportModel.TextBox
    Private WithEvents GroupHeader2 As SectionReportModel.GroupHeader
    Private WithEvents GroupFooter2 As SectionReportModel.GroupFooter
    Private WithEvents txtCol2Detail As SectionReportModel.TextBox
    Private WithEvents txtCol1Detail As SectionReportModel.TextBox
    ''' <summary>
    ''' Used only for MANDATORY and INVENTORY sections: GroupHeader2 resets it to False so the first
    ''' detail row of a Col1 group keeps its Col1 text.
    ''' </summary>
    Private blnPrintAcct As Boolean
    ''' <summary>
    ''' Empty means Detail_BeforePrint uses the current fiscal year instead of looking one up by
    ''' key.
    ''' </summary>
    Private mstrFiscalYearID As String

    Public WriteOnly Property IsCash() As Boolean
        Set(ByVal p_value As Boolean)
            mblnCash = p_value
        End Set
    End Property

    Public WriteOnly Property FiscalYearID() As String
        Set(ByVal p_value As String)
            mstrFiscalYearID = p_value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()

        ' Defaults: non-cash drill-downs and the current fiscal year.
        mblnCash = False
        mstrFiscalYearID = String.Empty
    End Sub

    Private Sub SetGuiStrings()

    End Sub

    ''' <summary>
    ''' Col1 and Col2 are bound twice, once to the group-header boxes and once to the detail boxes,
    ''' so the handlers below can blank either copy independently.
    ''' </summary>
    Private Sub SetDataFields()
            utlReport.SetField(txtCol1, clsLinqAccountReference.enmCols.Col1, "")
            utlReport.SetField(txtCol2, clsLinqAccountReference.enmCols.Col2, "")
            utlReport.SetField(txtCol1Detail, clsLinqAccountReference.enmCols.Col1, "")
            utlReport.SetField(txtCol2Detail, clsLinqAccountReference.enmCols.Col2, "")
            utlReport.SetFieldAccountNumber(txtCol3, clsLinqAccountReference.enmCols.AccountNumber)
            utlReport.SetField(txtCol4, clsLinqAccountReference.enmCols.AccountDescription, "")

            ' The outer group is keyed by AccountSection and the inner group by Col1, so
            ' GroupHeader2 fires for each Col1 change within a section.
            utlReport.SetGroupHeader(Me.GroupHeader1, clsLinqAccountReference.enmCols.AccountSection)
            utlReport.SetGroupHeader(Me.GroupHeader2, clsLinqAccountReference.enmCols.Col1)

            mtxtGroupSection = utlReport.CreateHiddenField(GroupHeader1, clsLinqAccountReference.enmCols.AccountSection, "")
    End Sub


    ''' <summary>
    ''' Field binding happens here, before any section formats; a second ReportStart handler further
    ''' down sets up the footer.
    ''' </summary>
    Private Sub AccountReferenceReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetGuiStrings()
        SetDataFields()
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        Dim enmSection As clsLinqAccountReference.enmSection = DirectCast(mtxtGroupSection.Value, clsLinqAccountReference.enmSection)

        ' Each section gets its own heading set. CASHFLOW and MANDATORY leave the Col1 heading
        ' blank, and several sections share the same Col3 and Col4 heading strings.
        Select Case enmSection
            Case clsLinqAccountReference.enmSection.T2042
                lblSection.Text = utlMsg.GetString(734227784, "", "", "")
                lblCol1.Text = utlMsg.GetString(-1250578540, "", "", "")
                lblCol2.Text = utlMsg.GetString(1162985534, "", "", "")
                lblCol3.Text = utlMsg.GetString(-804899799, "", "", "")
                lblCol4.Text = utlMsg.GetString(1540357285, "", "", "")
            Case clsLinqAccountReference.enmSection.T1163
                lblSection.Text = utlMsg.GetString(-1847977581, "", "", "")
                lblCol1.Text = utlMsg.GetString(-1250578540, "", "", "")
                lblCol2.Text = utlMsg.GetString(1162985534, "", "", "")
                lblCol3.Text = utlMsg.GetString(-804899799, "", "", "")
                lblCol4.Text = utlMsg.GetString(1540357285, "", "", "")
            Case clsLinqAccountReference.enmSection.CASHFLOW
                lblSection.Text = utlMsg.GetString(646160057, "", "", "")
                lblCol1.Text = String.Empty
                lblCol2.Text = utlMsg.GetString(1284396487, "", "", "")
                lblCol3.Text = utlMsg.GetString(-804899799, "", "", "")
                lblCol4.Text = utlMsg.GetString(1540357285, "", "", "")
            Case clsLinqAccountReference.enmSection.INVENTORY
                lblSection.Text = utlMsg.GetString(-1983818560, "", "", "")
                lblCol1.Text = utlMsg.GetString(1704393690, "", "", "")
                lblCol2.Text = utlMsg.GetString(406447498, "", "", "")
                lblCol3.Text = utlMsg.GetString(-104401304, "", "", "")
                lblCol4.Text = utlMsg.GetString(-356167161, "", "", "")
            Case clsLinqAccountReference.enmSection.INVADJ
                lblSection.Text = utlMsg.GetString(-450430364, "", "", "")
                lblCol1.Text = utlMsg.GetString(-1573437724, "", "", "")
                lblCol2.Text = utlMsg.GetString(-557299889, "", "", "")
                lblCol3.Text = utlMsg.GetString(2045709242, "", "", "")
                lblCol4.Text = utlMsg.GetString(481858102, "", "", "")
            Case clsLinqAccountReference.enmSection.MANDATORY
                lblSection.Text = utlMsg.GetString(-257116807, "", "", "")
                lblCol1.Text = String.Empty
                lblCol2.Text = utlMsg.GetString(-1592892155, "", "", "")
                lblCol3.Text = utlMsg.GetString(-804899799, "", "", "")
                lblCol4.Text = utlMsg.GetString(1540357285, "", "", "")
            Case clsLinqAccountReference.enmSection.CCA
                lblSection.Text = utlMsg.GetString(94005252, "", "", "")
                lblCol1.Text = utlMsg.GetString(-1421750180, "", "", "")
                lblCol2.Text = utlMsg.GetString(-1739879778, "", "", "")
                lblCol3.Text = utlMsg.GetString(-804899799, "", "", "")
                lblCol4.Text = utlMsg.GetString(1540357285, "", "", "")
            ' An unrecognised section blanks every heading, so no heading text from the previous
            ' group carries over.
            Case Else
                lblSection.Text = String.Empty
                lblCol1.Text = String.Empty
                lblCol2.Text = String.Empty
                lblCol3.Text = String.Empty
                lblCol4.Text = String.Empty
        End Select
    End Sub

    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format
        Dim enmSection As clsLinqAccountReference.enmSection = DirectCast(mtxtGroupSection.Value, clsLinqAccountReference.enmSection)

        Select Case enmSection
            ' CASHFLOW keeps Col2 in the group header as the comparison value but hides the
            ' header's Col1.
            Case clsLinqAccountReference.enmSection.CASHFLOW
                mstrCurrentCol2value = txtCol2.AsString
                txtCol1.Text = String.Empty
            ' These sections show nothing in the group header; Col1 appears only on the first
            ' detail row, governed by blnPrintAcct.
            Case clsLinqAccountReference.enmSection.MANDATORY, clsLinqAccountReference.enmSection.INVENTORY
                txtCol2.Text = String.Empty
                txtCol1.Text = String.Empty
                blnPrintAcct = False
            Case Else
                ' Other sections keep both header cells and remember Col2 for duplicate
                ' suppression in Detail_Format.
                mstrCurrentCol2value = txtCol2.AsString
        End Select
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim enmSection As clsLinqAccountReference.enmSection = DirectCast(mtxtGroupSection.Value, clsLinqAccountReference.enmSection)

        Select Case enmSection
            Case clsLinqAccountReference.enmSection.MANDATORY, clsLinqAccountReference.enmSection.INVENTORY
                ' Example: a group with rows A, B and C. At A the flag is False, so Col1 prints
                ' and the flag becomes True; at B and C the flag is True, so Col1 is blanked.
                If (blnPrintAcct = True) Then
                    txtCol1Detail.Text = String.Empty
                End If
                blnPrintAcct = True
            Case Else
                ' A row whose Col2 matches the group header's Col2 shows only its account columns.
                ' For example, with header Col2 "X", rows with "X" lose Col1 and Col2, while a row
                ' with "Y" shows both.
                If (txtCol2Detail.AsString = mstrCurrentCol2value) Then
                    txtCol1Detail.Text = String.Empty
                    txtCol2Detail.Text = String.Empty
                End If
        End Select

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Drill-downs are attached only to rows that have an account number.
        If (txtCol3.Text.Trim.Length > 0) Then
            Dim lobjFY As clsGXFiscalYears
            If (mstrFiscalYearID.Length > 0) Then
                ' The fiscal year is resolved again for every detail row. Its begin and end dates,
                ' together with the account number, become the drill-down parameters as strings.
                lobjFY = prvGXFiscalYears.GetByKey(mstrFiscalYearID)
            Else
                lobjFY = mgrGXFiscalYears.GetCurrentFiscalYear
            End If
            Dim lstrParams() As String = {txtCol3.Text, lobjFY.FiscalYearBegin.ToString, lobjFY.FiscalYearEnd.ToString}

            ' All four detail cells receive the same drill-down, so clicking anywhere on the row
            ' opens the same ledger view.
            If (mblnCash = True) Then
                txtCol1Detail.SetDrillDown(glbConstants.genmDrilldownReportType.GLByMinMaxDateCash, lstrParams)
                txtCol2Detail.SetDrillDown(glbConstants.genmDrilldownReportType.GLByMinMaxDateCash, lstrParams)
                txtCol3.SetDrillDown(glbConstants.genmDrilldownReportType.GLByMinMaxDateCash, lstrParams)
                txtCol4.SetDrillDown(glbConstants.genmDrilldownReportType.GLByMinMaxDateCash, lstrParams)
            Else
                txtCol1Detail.SetDrillDown(glbConstants.genmDrilldownReportType.GLByMinMaxDate, lstrParams)
                txtCol2Detail.SetDrillDown(glbConstants.genmDrilldownReportType.GLByMinMaxDate, lstrParams)
                txtCol3.SetDrillDown(glbConstants.genmDrilldownReportType.GLByMinMaxDate, lstrParams)
                txtCol4.SetDrillDown(glbConstants.genmDrilldownReportType.GLByMinMaxDate, lstrParams)
            End If
        End If
    End Sub

    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is shallow, so the clone shares the section and control objects with
        ' this instance.
        Return CType(Me.MemberwiseClone, rptAccountReference)
    End Function


    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Me.Document
        End Get
    End Property


    Public Sub agxRun() Implements IAEActiveReport.agxRun
        ' SectionReport.Run renders the report into the Document exposed by agxDocument.
        Run()
    End Sub


    Public ReadOnly Property agxState As SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property


    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(value As Object)
            DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the shared header subreport with this report's name and print width. A single-element
    ''' string list serves as its data source.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        Dim lrptSub As New rptCommonHeaderSubReport

        lrptSub.ReportName = utlMsg.GetString(-1949597868, "", "", "")
        lrptSub.PrintWidth = PrintWidth

        lrptSub.agxDataSource = New clsLinqStringList() {New clsLinqStringList("")}

        subHeader.Report = lrptSub
    End Sub

    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Hands the footer controls and print width to the shared footer setup when the report
        ' starts.
        Call utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, Me.PrintWidth)
    End Sub
End Class
