' Builds a section report that lists, per employee and per pay cheque, the pay types, benefits,
' non-cash benefits, deductions and reversal lines. It implements IAEActiveReport so callers can
' set its data source, run it and read the resulting document. At ReportStart, controls are bound
' to columns of clsLinqEarningsAndDeductions.menmCols, two group headers are keyed on employee
' number and pay cheque ID, and captions switch to French when prxLanguage is not English.
' AsAtDate should be set before running, because the report header's subreport takes its only data
' row from that value.
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export.Excel
Imports GrapeCity.ActiveReports.Export.Excel.Section
Imports GrapeCity.ActiveReports.Export.Html.Section
Imports GrapeCity.ActiveReports.Export.Text.Section
Imports GrapeCity.ActiveReports.Export.Word.Section
Imports GrapeCity.ActiveReports.Export.Xml.Section
Imports System.ComponentModel
Friend Class rptEarningsDeductionsDetails
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' Holds the as-at text given through AsAtDate; it is read only when the report header formats.
    ''' </summary>
    Private mstrTitleAsAt As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Write-only; set it before agxRun, because ReportHeader_Format copies this value into the
    ''' header subreport's data.
    ''' </summary>
    Public WriteOnly Property AsAtDate() As String
        Set(ByVal Value As String)
            mstrTitleAsAt = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs once per pay-cheque group, since GroupHeader2 is keyed on PayChequeID, after the bound
    ''' fields have received their values.
    ''' </summary>
    Private Sub GroupHeader2_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format
        Dim strTmp As String

        strTmp = CStr(txtFirstName.Value)
        ' Builds "Last, First"; e.g. last name Doe and first name Jan give "Doe, Jan", while a
        ' null or empty first name leaves just "Doe" with no trailing comma.
        If Not strTmp Is Nothing AndAlso strTmp.Length > 0 Then
            lblEmployeeName.Value = CStr(txtLastName.Value) & ", " & strTmp
        Else
            lblEmployeeName.Value = CStr(txtLastName.Value)
        End If

        ' lblStatus is bound to the Status column, so it holds the raw code here and is then
        ' overwritten with text from utlMsg.GetString; any value other than "A" or "L", including
        ' empty, gets the third text.
        strTmp = CStr(lblStatus.Value)
        Select Case strTmp
            Case "A"
                lblStatus.Value = utlMsg.GetString(1331537199, "", "", "")
            Case "L"
                lblStatus.Value = utlMsg.GetString(-1694014562, "", "", "")
            Case Else
                lblStatus.Value = utlMsg.GetString(572646334, "", "", "")
        End Select

    End Sub

    ''' <summary>
    ''' Fields are bound before any section formats; a second ReportStart handler near the end of
    ''' the class sets up the footer.
    ''' </summary>
    Private Sub EarningsDeductionsDetailsReport_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetDataFields()

        FillFrenchCaptions()

    End Sub

    Private Sub FillFrenchCaptions()

        ' Designer captions stay as they are for English; only these labels are replaced
        ' otherwise.
        If Not prxLanguage.IsEnglish() Then


            lblBenAmount.Text = "Montant"
            lblCRADeductions.Text = "Retenues ARC"
            lblPayPeriod.Text = "Période de paie se terminant :"
            lblChqNumber.Text = "Référence :"
            lblChqDate.Text = "Date :"
            lblEmployee.Text = "Employé :"
            lblCRADeductionsAmount.Text = "Montant"
            lblHours.Text = "Heures"
            lblNonBenefitAmount.Text = "Montant"
            lblPayType.Text = "Type de paie"
            lblDeductionAmount.Text = "Montant"
            lblPayAmount.Text = "Montant"
            lblBenefit.Text = "Avantages"
            lblNonCashBenefit.Text = "Avantages hors trésorerie"
            lblDeduction.Text = "Retenue"
        End If

    End Sub

    Private Sub SetDataFields()
        'Group 1 - Employee 
        utlReport.SetGroupHeader(Me.GroupHeader1, clsLinqEarningsAndDeductions.menmCols.EmployeeNumber)

        utlReport.SetField(Me.TextBox17, clsLinqEarningsAndDeductions.menmCols.EmployeeNumber, "")
        utlReport.SetField(Me.txtFirstName, clsLinqEarningsAndDeductions.menmCols.FirstName, "")
        utlReport.SetField(Me.txtLastName, clsLinqEarningsAndDeductions.menmCols.LastName, "")
        utlReport.SetField(Me.lblStatus, clsLinqEarningsAndDeductions.menmCols.Status, "")

        utlReport.SetGroupHeader(Me.GroupHeader2, clsLinqEarningsAndDeductions.menmCols.PayChequeID)

        utlReport.SetField(Me.TextBox19, clsLinqEarningsAndDeductions.menmCols.ChequeNumber, "")
        utlReport.SetField(Me.TextBox20, clsLinqEarningsAndDeductions.menmCols.PayPeriodEndDate, "")

        utlReport.SetField(Me.TextBox18, clsLinqEarningsAndDeductions.menmCols.ChequeDate, "")
        utlReport.SetField(Me.TextBox1, clsLinqEarningsAndDeductions.menmCols.PayTypeDescription, "")
        utlReport.SetField(Me.TextBox2, clsLinqEarningsAndDeductions.menmCols.PayTypeQuantity, "")
        utlReport.SetField(Me.TextBox3, clsLinqEarningsAndDeductions.menmCols.PayTypeAmount, "")

        ' PayTypeAmount is bound a second time, as are the benefit, non-benefit, deduction and
        ' reverse amounts below, so changing one of these columns means updating both of its
        ' controls.
        utlReport.SetField(Me.TextBox10, clsLinqEarningsAndDeductions.menmCols.PayTypeAmount, "")

        utlReport.SetField(Me.TextBox4, clsLinqEarningsAndDeductions.menmCols.BenefitDescription, "")
        utlReport.SetField(Me.TextBox5, clsLinqEarningsAndDeductions.menmCols.BenefitAmount, "")

        utlReport.SetField(Me.TextBox11, clsLinqEarningsAndDeductions.menmCols.BenefitAmount, "")

        utlReport.SetField(Me.TextBox6, clsLinqEarningsAndDeductions.menmCols.NonBenefitDescription, "")
        utlReport.SetField(Me.TextBox7, clsLinqEarningsAndDeductions.menmCols.NonBenefitAmount, "")
        utlReport.SetField(Me.TextBox12, clsLinqEarningsAndDeductions.menmCols.NonBenefitAmount, "")

        utlReport.SetField(Me.TextBox8, clsLinqEarningsAndDeductions.menmCols.DeductionDescription, "")
        utlReport.SetField(Me.TextBox9, clsLinqEarningsAndDeductions.menmCols.DeductionAmount, "")
        utlReport.SetField(Me.TextBox13, clsLinqEarningsAndDeductions.menmCols.DeductionAmount, "")

        utlReport.SetField(Me.TextBox15, clsLinqEarningsAndDeductions.menmCols.ReverseDescription, "")
        utlReport.SetField(Me.TextBox16, clsLinqEarningsAndDeductions.menmCols.ReverseAmount, "")
        utlReport.SetField(Me.TextBox14, clsLinqEarningsAndDeductions.menmCols.ReverseAmount, "")


    End Sub

#Region "IActiveReports"

    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is shallow, so the clone shares the original's control, section and
        ' data-source references.
        Return CType(Me.MemberwiseClone, rptEarningsDeductionsDetails)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Me.Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        'Run
        Me.Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            ' Callers can check this to see whether the run has finished before reading
            ' agxDocument.
            Return MyBase.State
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


#End Region


    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' A fresh header subreport is built each time the report header formats, and it takes this
        ' report's PrintWidth so both widths match.
        Dim objSubReport As New rptCommonHeaderSubReport
        objSubReport.ReportName = utlMsg.GetString(-339737919, "", "", "")
        objSubReport.PrintWidth = Me.PrintWidth
        ' A one-element array gives the subreport exactly one row, carrying the as-at text.
        objSubReport.agxDataSource = New clsLinqStringList() {New clsLinqStringList(mstrTitleAsAt)}
        Me.subHeader.Report = objSubReport
    End Sub


    Private Sub FooterSetup_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' PrintWidth is passed so the footer controls are laid out to the report's width.
        utlReport.SetReportFooter(Me.ReportInfo1, txtReportDate, rtfFooter, Me.PrintWidth)
    End Sub


End Class
