' Lays out a per-employee year-to-date report. Detail rows list pay types, benefits, deductions
' and another category, each with its own column, plus per-employee totals. At report start,
' captions are swapped to French unless the language is English, and each text box is bound to a
' column of clsLinqEmployeeYTD; rows are grouped by employee number. Detail_Format records which
' categories had rows in the current employee, and GroupFooter1_Format uses and clears those flags
' before the next group starts. The agx members expose the report through IAEActiveReport.
Imports MELRAREN.Reports
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Friend Class rptEmployeeYearToDate
    Implements IAEActiveReport

    ''' <summary>
    ''' Report year passed to the common header subreport; set it through ReportYear before running,
    ''' because ReportHeader_Format reads it.
    ''' </summary>
    Private mstrReportYear As String
    ''' <summary>
    ''' The four found flags are per employee: set by detail rows, read and cleared in the group
    ''' footer.
    ''' </summary>
    Private mblnPayTypeFound As Boolean
    Private mblnBenefitFound As Boolean
    Private mblnDeductionFound As Boolean
    Public WriteOnly Property ReportYear() As String
        Set
            mstrReportYear = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Overwrites the designer captions only when the language is not English; English keeps the
    ''' designer text.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        If prxLanguage.IsEnglish() Then Exit Sub
        lblNetIncome.Text = "Revenu net : "
        lblGrossAmount.Text = "Montant brut : "
        lblAccruedVacation.Text = "Indemnités de congé accumulées : "
        lblAccruedAdvances.Text = "Avances accumulées"
        lblTotals.Text = "TOTAUX"
        lblDeductionYTD.Text = "DDA"
        lblTN.Text = "I/NI"
        lblRevCanYTD.Text = "DDA"
        lblRevCan.Text = "ARC"
        lblBenYTD.Text = "DDA"
        lblBenefit.Text = "Avantage"
        lblPayYTD.Text = "DDA"
        lblHours.Text = "Heures"
        lblEmployee.Text = "Employé :"
        lblPayType.Text = "Type de paye"
        lblDeduction.Text = "Retenue"
    End Sub

    Private Sub SetDataFields()
        ' Groups detail rows by employee number, so the header and footer format events run once
        ' per employee.
        GroupHeader1.DataField = "EmployeeNumber"

        utlReport.SetField(TextBox18, clsLinqEmployeeYTD.menmCols.PayDesc, "")
        utlReport.SetField(TextBox19, clsLinqEmployeeYTD.menmCols.PayQty, "")
        utlReport.SetField(TextBox21, clsLinqEmployeeYTD.menmCols.BenDesc, "")
        utlReport.SetField(TextBox22, clsLinqEmployeeYTD.menmCols.BenefitIsTaxable, "")
        utlReport.SetField(TextBox23, clsLinqEmployeeYTD.menmCols.BenYTD, "")
        utlReport.SetField(TextBox24, clsLinqEmployeeYTD.menmCols.DedDesc, "")
        utlReport.SetField(TextBox26, clsLinqEmployeeYTD.menmCols.DedYTD, "")
        utlReport.SetField(TextBox27, clsLinqEmployeeYTD.menmCols.RevDesc, "")
        utlReport.SetField(TextBox28, clsLinqEmployeeYTD.menmCols.RevYTD, "")
        utlReport.SetField(TextBox1, clsLinqEmployeeYTD.menmCols.PayYTD, "")

        utlReport.SetField(txtName, clsLinqEmployeeYTD.menmCols.Name, "")
        utlReport.SetField(txtStatus, clsLinqEmployeeYTD.menmCols.Status, "")
        utlReport.SetField(TextBox35, clsLinqEmployeeYTD.menmCols.EmployeeNumber, "")

        utlReport.SetField(txtPayYTD, clsLinqEmployeeYTD.menmCols.PayYTD, "")
        utlReport.SetField(txtBenYTD, clsLinqEmployeeYTD.menmCols.BenYTD, "")
        utlReport.SetField(txtBenYTDCash, clsLinqEmployeeYTD.menmCols.BenYTDCash, "")
        utlReport.SetField(txtDedYTD, clsLinqEmployeeYTD.menmCols.DedYTD, "")
        utlReport.SetField(txtRevYTD, clsLinqEmployeeYTD.menmCols.RevYTD, "")
        utlReport.SetField(txtAccruedAdvances, clsLinqEmployeeYTD.menmCols.AccruedAdvances, "")
        utlReport.SetField(txtAccruedVacation, clsLinqEmployeeYTD.menmCols.AccruedVacationPay, "")
    End Sub

    Private Sub EmployeeYearToDateReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        FillFrenchCaptions()
        SetDataFields()
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader1.Format
        ' Maps the status code in Value to a localized message; any code other than A or L takes
        ' the third message.
        Select Case CStr(txtStatus.Value)
            Case "A"
                txtStatus.Text = utlMsg.GetString(1331537199, "", "", "")
            Case "L"
                txtStatus.Text = utlMsg.GetString(-1694014562, "", "", "")
            Case Else
                txtStatus.Text = utlMsg.GetString(572646334, "", "", "")
        End Select
        ' Appends the status to the name with two spaces between them, so the header shows both in
        ' one field.
        txtName.Text = txtName.Text & "  " & txtStatus.Text
    End Sub


    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter1.Format
        ' Gross counts only the cash part of benefits, not BenYTD. Example: pay 1000 plus benefit
        ' cash 200 gives 1,200.00.
        txtGrossAmount.Text = ((txtPayYTD.AsDecimal(0D) + txtBenYTDCash.AsDecimal(0D))).ToString("##,###,##0.00;(##,###,##0.00)")
        ' Net subtracts both deduction totals from gross. Example: 1200 - 300 - 150 gives 750.00,
        ' and a negative result such as -50 prints as (50.00). Empty boxes count as 0.
        txtNetIncome.Text = ((txtPayYTD.AsDecimal(0D) + txtBenYTDCash.AsDecimal(0D)) - txtDedYTD.AsDecimal(0D) - txtRevYTD.AsDecimal(0D)).ToString("##,###,##0.00;(##,###,##0.00)")

        ' Hides a category total when the employee had no detail row with a description in that
        ' category.
        txtPayYTD.Visible = mblnPayTypeFound
        txtBenYTD.Visible = mblnBenefitFound
        txtDedYTD.Visible = mblnDeductionFound
        txtRevYTD.Visible = mblnRevCanFound

        ' Clears the flags so the next employee starts with nothing found.
        mblnPayTypeFound = False
        mblnBenefitFound = False
        mblnDeductionFound = False
        mblnRevCanFound = False
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' A non-empty description marks the category as present. Once set, a flag stays true for
        ' the rest of the group.
        If TextBox18.AsString().Length > 0 Then mblnPayTypeFound = True
        If TextBox21.AsString().Length > 0 Then mblnBenefitFound = True
        If TextBox24.AsString().Length > 0 Then mblnDeductionFound = True
        If TextBox27.AsString().Length > 0 Then mblnRevCanFound = True
    End Sub


    Private mblnRevCanFound As Boolean


    ''' <summary>
    ''' MemberwiseClone gives a shallow copy, so reference-type fields and controls are shared with
    ''' the original.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return DirectCast(MemberwiseClone(), rptEmployeeYearToDate)
    End Function

    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Run()
    End Sub

    Public ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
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


    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        ' A new header subreport is built each time the report header formats. It takes this
        ' report's print width so the two line up.
        Dim objReport As New rptCommonHeaderSubReport()

        objReport.ReportName = utlMsg.GetString(-1253940780, "", "", "")
        objReport.PrintWidth = MyBase.PrintWidth
        ' The report year goes to the header as a one-item string list data source.
        objReport.agxDataSource = New clsLinqStringList() {New clsLinqStringList(mstrReportYear)}

        subHeader.Report = objReport
    End Sub

    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Sets up the standard footer with the report date and rich-text footer across the full
        ' print width.
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, MyBase.PrintWidth)
    End Sub

End Class
