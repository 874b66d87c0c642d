' Builds a printable invoice for a single transaction. When the report starts it creates a helper,
' colours the total band, sets page-number text and translated labels, binds the detail and total
' fields to invoice columns, and then fills the header from business settings, preferences and the
' transaction. Transaction must be set before the report runs. While the report renders,
' BeforePrint and Format handlers adjust the layout: they align row heights, append quantity
' labels, shade alternate rows, drop the PST line for HST-only businesses and hide the footer on
' single-page invoices.
Imports AE.TX.Net
Imports GrapeCity.ActiveReports
Friend Class rptInvoice03

    ''' <summary>
    ''' Created fresh in ReportStart with this report; supplies the address, contact and
    ''' tax-registration text and matches the heights of detail cells.
    ''' </summary>
    Private mobjInvoice As utlInvoice
    ''' <summary>
    ''' Both settings objects are read once when the report is constructed, not on each run.
    ''' </summary>
    Private mobjBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings
    Private mobjPreferences As clsGXPreferences = mgrGXPreferences.Settings
    ''' <summary>
    ''' MapToReport reads members of this object directly, so it must be assigned through
    ''' Transaction before the report starts.
    ''' </summary>
    Private mobjTransaction As clsGXTransactions

    ''' <summary>
    ''' Hidden fields created in the Detail section by SetDataFields so that per-row column values
    ''' can be read in event handlers.
    ''' </summary>
    Private mtxtQuanityLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtGST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtPST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This instance is replaced in SetDataFields by one placed in the page footer, which
    ''' PageFooter_BeforePrint reads.
    ''' </summary>
    Private minfPageCount As New GrapeCity.ActiveReports.SectionReportModel.ReportInfo

    Public WriteOnly Property Transaction() As clsGXTransactions
        Set(ByVal value As clsGXTransactions)
            mobjTransaction = value
        End Set
    End Property

    Private Sub rptInvoice01_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        mobjInvoice = New utlInvoice(Me)
        SetColorControls()
        SetPages()
        SetGuiStrings()
        SetDataFields()
        MapToReport()
    End Sub

    Private Sub SetColorControls()
        ' InvoiceColour is a packed ARGB integer; the same value shades alternate detail rows in
        ' Detail_Format.
        Dim objColour As System.Drawing.Color = System.Drawing.Color.FromArgb(mobjPreferences.InvoiceColour)
        lblTotal.BackColor = objColour
        txtTotal.BackColor = objColour
    End Sub

    Private Sub SetPages()
        infPageNumber.FormatString = utlMsg.GetString(-1803261056)
    End Sub

    Private Sub MapToReport()

        Const FORMAT_SALES_TAX As String = "{0} ({1})"

        txtBusinessName.Text = mobjBusiness.CompanyName
        txtBusinessAddress.Text = mobjInvoice.GetInvoiceAddress
        txtBusinessContact.Text = mobjInvoice.GetInvoiceContactLine("-")
        picLogo.Image = utlCmn.GetImageFromByteArray(mobjPreferences.InvoiceLogo)

        txtCustomerName.Text = mobjTransaction.NameAddressFirstLine
        txtCustomerAddress.Text = mobjTransaction.NameAddressRemainingLines

        txtInvoiceNumber.Text = utlMsg.GetString(-58967092) & " " & mobjTransaction.Reference   '"Invoice " 
        ' The date pattern comes from a table of formats indexed by the InvoiceDateFormat
        ' preference.
        txtInvoiceDate.Text = utlMsg.GetStringAddColon(1482860233) & " " & mobjTransaction.TransactionDate.ToString(mgrGXStatic.StInvoiceDateFormat(mobjPreferences.InvoiceDateFormat).InvoiceDateFormat)    '"Date"

        If mobjPreferences.InvoiceShowUnitPrice = False Then
            lblUnitPrice.Visible = False
            txtUnitPrice.Visible = False
            ' With unit prices hidden, each quantity control shifts right by the width of the
            ' matching unit-price control and the description column widens by the same amount, so
            ' the freed column goes to the description. For example, with a unit-price width of
            ' 1.0, a quantity at Left 4.0 moves to 5.0.
            lblQuantity.Location = New PointF(x:=lblQuantity.Left + lblUnitPrice.Width, y:=lblQuantity.Top)
            txtQuantity.Location = New PointF(x:=txtQuantity.Left + txtUnitPrice.Width, y:=txtQuantity.Top)
            lblDescription.Width += txtUnitPrice.Width
            txtDescription.Width += txtUnitPrice.Width
        End If

        If mobjTransaction.IsPaid Then
            If glbCulture.IsEnglish Then
                picPaid.Image = My.Resources.imgInvoicePaidEn
            Else
                picPaid.Image = My.Resources.imgInvoicePaidFr
            End If
        End If

        ' Every matching payment method is prefixed with ", ", so the string always starts with a
        ' separator. Substring(2) removes it: methods A and B give ", A, B", which becomes "A, B".
        Dim stPaid As String = String.Empty

        If mobjTransaction.IsCharge Then stPaid &= ", " & utlMsg.GetString(-701556797) '"Account"
        If mobjTransaction.IsCash Then stPaid &= ", " & utlMsg.GetString(1503063214) '"Cash"
        If mobjTransaction.IsCheque Then stPaid &= ", " & utlMsg.GetString(-231015098) '"Cheque"
        If mobjTransaction.IsCreditCard Then stPaid &= ", " & utlMsg.GetString(-477213998) '"Credit Card"

        If stPaid <> String.Empty Then
            txtPaidBy.Text = utlMsg.GetStringAddColon(-1484444626) & " " & stPaid.Substring(2)  '"Paid by:"
        Else
            txtPaidBy.Text = String.Empty
        End If

        ' "P2" formats the rate as a percentage with two decimals, so a rate of 0.05 shows as
        ' about 5.00 % inside the parentheses after the tax name.
        lblGST.Text = utlMsg.AddColon(String.Format(FORMAT_SALES_TAX, mobjBusiness.GSTName, Format(mobjTransaction.GSTRate, "P2")))
        lblPST.Text = utlMsg.AddColon(String.Format(FORMAT_SALES_TAX, mobjBusiness.PSTName, Format(mobjTransaction.PSTRate, "P2")))
        ' The helper returns registration numbers on separate lines; joining them with " - " keeps
        ' them on one line.
        txtGSTPSTRegistration.Text = mobjInvoice.GetInvoiceTaxRegistrationNumbers("-").Replace(vbCrLf, " - ")
        txtInvoiceGreeting.Text = mobjPreferences.InvoiceGreeting

        txtInvoiceTerms.Text = mobjPreferences.GetInvoiceTerms

        ' Notes that are empty or whitespace-only hide the box; otherwise the trimmed text is
        ' shown.
        If mobjTransaction.ExternalNotes.Trim = String.Empty Then
            txtNotes.Visible = False
        Else
            txtNotes.Text = mobjTransaction.ExternalNotes.Trim
        End If
    End Sub

    Private Sub SetDataFields()
        'Set the FIELDS.
        utlReport.SetGroupHeader(header:=GroupHeaderOutside, enm:=clsLinqInvoice.menmCols.TransactionId)
        utlReport.SetField(ctl:=txtDescription, enm:=clsLinqInvoice.menmCols.Description)
        utlReport.SetFieldQuantityFlexDecimal(txt:=txtQuantity, enm:=clsLinqInvoice.menmCols.Quantity)
        utlReport.SetFieldInvoiceUnitPrice(txt:=txtUnitPrice, enm:=clsLinqInvoice.menmCols.UnitPrice)
        utlReport.SetFieldCurrencyWithDollar(txt:=txtAmount, enm:=clsLinqInvoice.menmCols.Amount, blnZeroIsBlank:=False)
        utlReport.SetFieldCurrencyWithDollar(txt:=txtSubTotal, enm:=clsLinqInvoice.menmCols.Amount, blnZeroIsBlank:=False)
        utlReport.SetFieldCurrencyWithDollar(txt:=txtGST, enm:=clsLinqInvoice.menmCols.GST, blnZeroIsBlank:=False)
        utlReport.SetFieldCurrencyWithDollar(txt:=txtPST, enm:=clsLinqInvoice.menmCols.PST, blnZeroIsBlank:=False)
        utlReport.SetFieldCurrencyWithDollar(txt:=txtTotal, enm:=clsLinqInvoice.menmCols.Total, blnZeroIsBlank:=False)

        'Invisible fields
        mtxtQuanityLabel = utlReport.CreateHiddenField(section:=Detail, enm:=clsLinqInvoice.menmCols.QuantityLabel)
        mtxtGST = utlReport.CreateHiddenField(section:=Detail, enm:=clsLinqInvoice.menmCols.GST)
        mtxtPST = utlReport.CreateHiddenField(section:=Detail, enm:=clsLinqInvoice.menmCols.PST)
        ' The engine resolves {PageCount} to the total number of pages, which the page footer
        ' handler checks.
        minfPageCount = utlReport.CreateReportInfoField(section:=PageFooter, strFormatString:="{PageCount}")
    End Sub

    Private Sub SetGuiStrings()
        lblFrom.Text = utlMsg.GetStringAddColon(-1111508329)  ' "From:"
        lblTo.Text = utlMsg.GetStringAddColon(-1937064792)  '"To:"
        lblDescription.Text = utlMsg.GetString(-1203825117)   'Description
        lblQuantity.Text = utlMsg.GetString(795869968)     '"Quantity"
        lblUnitPrice.Text = utlMsg.GetString(1603936210)   'Unit Price
        lblAmount.Text = utlMsg.GetString(532834465)   'Amount
        lblSubTotal.Text = utlMsg.GetStringAddColon(-1419759265) ' SubTotal
        lblTotal.Text = utlMsg.GetStringAddColon(395890783) ' Total
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Gives all four cells of a row the same height, so the row stays aligned when one cell
        ' wraps.
        mobjInvoice.MatchHeights(txtDescription, txtQuantity, txtUnitPrice, txtAmount)
        ' Runs after the bound value is formatted, so a quantity of 3 with label X prints "3 X".
        txtQuantity.Text &= " " & mtxtQuanityLabel.Text       'Combined quantity & label to get around formula limitations
    End Sub

    Private Sub GroupFooterInside_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooterInside.BeforePrint
        ' For HST-only businesses with a zero PST amount, the PST line is hidden and Total takes
        ' its position, which leaves no blank gap.
        If mgrGXBusinessInformation.Settings.IsHSTOnly And CDec(txtPST.Value) = 0 Then
            lblPST.Visible = False
            txtPST.Visible = False
            lblTotal.Location = lblPST.Location
            txtTotal.Location = txtPST.Location
        End If
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        ' On a one-page invoice the page number is hidden and the footer collapses to zero height.
        If CInt(minfPageCount.Text) = 1 Then
            infPageNumber.Visible = False
            PageFooter.Height = 0
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' A Static local keeps its value between calls and is not reset per group, so shading
        ' starts with the first row and then alternates across all rows.
        Static blnAlt As Boolean = True

        If blnAlt Then
            Detail.BackColor = Color.FromArgb(mobjPreferences.InvoiceColour)
        Else
            Detail.BackColor = Color.Transparent
        End If

        blnAlt = Not blnAlt
    End Sub
End Class
