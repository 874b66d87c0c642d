' Lays out a perishable-sale report whose captions, year label, page numbers and detail formatting
' are set at run time. At report start the data fields are bound to columns of the perish-sale
' view and a hidden transaction-detail field is created. Captions and the fiscal year are then
' filled in, so FiscalYear must be assigned before the report runs. While rendering, each group
' header resets a shared flag that detail rows toggle to alternate their shading. Each detail row
' also gets a drill-down hyperlink built from its hidden transaction id.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Friend Class rptCAISPerishPEI

    'This report is different from the rptCAISPerish in that it is formated to Prince Edward Island's specifications
    'It was decided that an extra report was easier to to then to build logic into the reports
    'Some logic had to be applied to each grouping, however the groupings had to be similar to the reports in other provinces to accomadate subreporting

    Private mintStartPageNumber As Integer = 1
    ''' <summary>
    ''' Shading toggle shared by GroupHeader1_Format and Detail_Format; True means the next detail
    ''' row is shaded.
    ''' </summary>
    Private mblnSwitch As Boolean
    Private mobjFiscalYear As clsGXFiscalYears
    ''' <summary>
    ''' Created in SetDataFields and read in Detail_BeforePrint, so binding must happen before any
    ''' row prints.
    ''' </summary>
    Private mtxtTransactionDetailId As TextBox
    ''' <summary>
    ''' Fonts are created once and reused for every detail row instead of being allocated per row.
    ''' </summary>
    Private mfntRegular As New Font("Arial", 9, FontStyle.Regular)
    Private mfntBold As New Font("Arial", 9, FontStyle.Bold)
    Public WriteOnly Property SetStartPageNumber As Integer
        Set(ByVal value As Integer)
            ' Offset for continuing page numbers after an earlier report; the default of 1 leaves
            ' numbering unchanged.
            mintStartPageNumber = value
        End Set
    End Property

    Public WriteOnly Property FiscalYear As clsGXFiscalYears
        Set(ByVal value As clsGXFiscalYears)
            mobjFiscalYear = value
        End Set
    End Property

    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetDataFields()
        FillFrenchCaptions()
        ' Raises an error if FiscalYear was never assigned, because mobjFiscalYear would still be
        ' Nothing.
        lblYear.Text = mobjFiscalYear.FiscalYearEnd.Year.ToString
    End Sub

    Private Sub FillFrenchCaptions()
        lblTitle.Text = utlMsg.GetString(-1386151554, "", "", "")
        lblDescription.Text = utlMsg.GetString(840032206, "", "", "")
        lblUnits.Text = utlMsg.GetString(-2013993517, "", "", "")
        lblSectionHeader.Text = utlMsg.GetString(1630638049, "", "", "")
        lblQuantitySold.Text = utlMsg.GetString(-1550484622, "", "", "")
        lblAmountReceived.Text = utlMsg.GetString(-253326878, "", "", "")
        lblDateSold.Text = utlMsg.GetString(-1179848777, "", "", "")
        lblDateReceived.Text = utlMsg.GetString(1477958698, "", "", "")
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Example: with a start page of 5, the first page (PageNumber 1) prints "Page 5".
        lblPageNumberText.Text = "Page " & PageNumber + mintStartPageNumber - 1
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        'Used to Apply alternating background color on the detail records
        mblnSwitch = True
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' After each group header the first row is Gainsboro, the second White, and so on.
        If mblnSwitch Then
            Detail.BackColor = Color.Gainsboro
        Else
            Detail.BackColor = Color.White
        End If
        ' SectionId 1 uses regular type and 2 or 3 bold; any other value keeps whatever font the
        ' previous row left on these controls.
        Select Case CInt(Fields("SectionId").Value)
            Case 1
                txtUnits.Font = mfntRegular
                txtColumn1.Font = mfntRegular
                txtColumn2.Font = mfntRegular
            Case 2, 3
                txtUnits.Font = mfntBold
                txtColumn1.Font = mfntBold
                txtColumn2.Font = mfntBold
        End Select
        mblnSwitch = Not mblnSwitch
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        Dim lstrSQL As String = Nothing
        ' The link is set only when drill-downs are on and the row has a transaction id; otherwise
        ' Nothing clears the previous row's link.
        If utlReport.ShowDrillDowns And CStr(mtxtTransactionDetailId.Value) <> String.Empty Then
            ' Example: a transaction id of 42 gives "27;42".
            lstrSQL = String.Format("{0};{1}", 27, mtxtTransactionDetailId.Value)
        End If
        ' Every text box in the row gets the same link, so clicking any column drills down.
        For Each objControl As ARControl In Detail.Controls
            If TypeOf objControl Is TextBox Then
                CType(objControl, TextBox).HyperLink = lstrSQL
            End If
        Next
    End Sub

    Private Sub SetDataFields()
        ' GroupHeader1 is keyed to the view's GroupingId column, so shading restarts at each new
        ' grouping.
        utlReport.SetGroupHeader(GroupHeader1, clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.GroupingId)
        utlReport.SetField(Description1, clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.Description, "")
        utlReport.SetField(txtColumn1, clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.SaleDate, "")
        utlReport.SetField(txtColumn2, clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.Quantity, "")
        utlReport.SetField(txtColumn3, clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.Amount, "")
        utlReport.SetField(txtColumn4, clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.PaymentDate, "")
        utlReport.SetField(txtDescription, clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.Description, "")
        utlReport.SetField(txtUnits, clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.Units, "")
        ' The hidden field carries the TransactionDetailID that Detail_BeforePrint uses for the
        ' hyperlink.
        mtxtTransactionDetailId = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.TransactionDetailID, "")
    End Sub

End Class
