' Lays out one invoice as an ActiveReports section report: a header with business identity, logo,
' customer, number and date, a detail band of line items bound to invoice columns, and a footer
' with subtotal, taxes, total, payment methods, terms and notes. ReportStart creates the invoice
' helper and then sets colours, the page format, label strings, field bindings and finally the
' fixed values read from the transaction, so Transaction must be assigned before the report runs.
' BeforePrint and Format handlers then adjust each band as it prints: they match row heights,
' append quantity units, alternate row shading, drop the PST row for HST-only businesses and hide
' the footer on single-page output.
Imports GrapeCity.ActiveReports.SectionReportModel

Friend Class rptInvoice04

    Private mobjInvoice As utlInvoice
    ''' <summary>
    ''' Business and preference settings are read once, when the report object is constructed.
    ''' </summary>
    Private mobjBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings
    Private mobjPreferences As clsGXPreferences = mgrGXPreferences.Settings
    Private mobjTransaction As clsGXTransactions

    WriteOnly Property Transaction As clsGXTransactions
        Set(value As clsGXTransactions)
            mobjTransaction = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden per-row field bound to the quantity label column; its text is appended to the
    ''' quantity in Detail_BeforePrint.
    ''' </summary>
    Private mtxtQuanityLabel As TextBox
    Private mtxtGST As TextBox 'hidden field
    Private mtxtPST As TextBox 'hidden field
    ''' <summary>
    ''' Replaced in SetDataFields by a {PageCount} field placed in the page footer, which
    ''' PageFooter_BeforePrint reads.
    ''' </summary>
    Private minfPageCount As New ReportInfo

    ''' <summary>
    ''' The helper must exist before MapToReport and Detail_BeforePrint call it, so it is created
    ''' first.
    ''' </summary>
    Private Sub rptInvoice01_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        mobjInvoice = New utlInvoice(Me)
        SetColorControls()
        SetPages()
        SetGuiStrings()
        SetDataFields()
        MapToReport()
    End Sub

    Private Sub SetColorControls()
        ' The preference holds the colour as a packed ARGB integer.
        Dim objColor As Color = Color.FromArgb(mobjPreferences.InvoiceColour)

        lblInvoice.ForeColor = objColor
        lblInvoiceNumber.ForeColor = objColor
        lblInvoiceDate.ForeColor = objColor
        txtInvoiceNumber.BackColor = objColor
        txtInvoiceDate.BackColor = objColor
        lblDescription.BackColor = objColor
        lblUnitPrice.BackColor = objColor
        lblQuantity.BackColor = objColor
        lblAmount.BackColor = objColor
        lblTotal.BackColor = objColor
        txtTotal.BackColor = objColor
        linTerms.LineColor = objColor
    End Sub

    Private Sub SetPages()
        infPageNumber.FormatString = utlMsg.GetString(utlMsgBase.frmReportViewer.PageFormatString, "", "", "")
    End Sub

    Private Sub MapToReport()

        Dim strFmt As String = "{0} ({1})"
        Dim strPaidBy As String

        txtBusinessName.Text = mobjBusiness.CompanyName
        txtBusinessAddress.Text = mobjInvoice.GetInvoiceAddress
        ' Single-line form of name and address, e.g. address "12 Main St" + CRLF + "Town" becomes
        ' "Name, 12 Main St, Town".
        txtBusinessNameAndAddress.Text = mobjBusiness.CompanyName & ", " & mobjInvoice.GetInvoiceAddress.Replace(vbCrLf, ", ")
        txtBusinessContact.Text = mobjInvoice.GetInvoiceContactLine("-")
        picLogo.Image = utlCmn.GetImageFromByteArray(mobjPreferences.InvoiceLogo)
        ' With no logo, only the separate name and address boxes show; with a logo, only the
        ' combined one-line version shows.
        If picLogo.Image Is Nothing Then
            picLogo.Visible = False
            txtBusinessNameAndAddress.Visible = False
        Else
            txtBusinessName.Visible = False
            txtBusinessAddress.Visible = False
        End If

        txtCustomer.Text = mobjTransaction.NameAndAddress
        txtInvoiceNumber.Text = mobjTransaction.Reference
        txtInvoiceDate.Text = mobjTransaction.TransactionDate.ToString(mgrGXStatic.StInvoiceDateFormat(mobjPreferences.InvoiceDateFormat).InvoiceDateFormat) 'IO 2349

        ' Hiding the price column moves quantity into its slot and widens the description by the
        ' freed width plus a 0.014 gap.
        If Not mobjPreferences.InvoiceShowUnitPrice Then
            lblUnitPrice.Visible = False
            txtUnitPrice.Visible = False
            lblQuantity.Location = New PointF(lblUnitPrice.Left, lblQuantity.Top)
            txtQuantity.Location = New PointF(txtUnitPrice.Left, txtQuantity.Top)
            lblDescription.Width += txtUnitPrice.Width + 0.014F 'Widen the description column
            txtDescription.Width += txtUnitPrice.Width + 0.014F
        End If

        'picPaid
        If mobjTransaction.IsPaid Then
            ' The stamp is chosen by UI language; unpaid transactions leave picPaid without an
            ' image.
            If glbCulture.IsEnglish Then
                picPaid.Image = My.Resources.imgInvoicePaidEn
            Else
                picPaid.Image = My.Resources.imgInvoicePaidFr
            End If
        End If

        '--- Paid by
        strPaidBy = String.Empty
        ' Each method is appended with a leading ", ", e.g. charge and cash give ", Charge, Cash",
        ' so Substring(2) below removes only the first separator.
        If mobjTransaction.IsCharge Then
            strPaidBy &= ", " & utlMsg.GetString(utlMsgBase.Reports.RptCharge, "", "", "")
        End If
        If mobjTransaction.IsCash Then
            strPaidBy &= ", " & utlMsg.GetString(utlMsgBase.Reports.RptCash, "", "", "")
        End If
        If mobjTransaction.IsCheque Then
            strPaidBy &= ", " & utlMsg.GetString(utlMsgBase.Reports.RptCheque, "", "", "")
        End If
        If mobjTransaction.IsCreditCard Then
            strPaidBy &= ", " & utlMsg.GetString(utlMsgBase.Reports.RptCreditCard, "", "", "")
        End If
        If strPaidBy <> String.Empty Then
            txtPaidBy.Text = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptPaidBy, "") & " " & strPaidBy.Substring(2)
        Else
            txtPaidBy.Text = String.Empty
        End If

        'Taxes
        lblGST.Text = utlMsg.AddColon(String.Format(strFmt, mobjBusiness.GSTName, Format(mobjTransaction.GSTRate, "P2")))
        ' Both tax labels use "{0} ({1})" with the rate in P2 format, e.g. PST at 0.07 gives PST
        ' (7.00%) with the percent sign placed by the current culture, then a colon.
        lblPST.Text = utlMsg.AddColon(String.Format(strFmt, mobjBusiness.PSTName, Format(mobjTransaction.PSTRate, "P2")))
        txtGSTPSTRegistration.Text = mobjInvoice.GetInvoiceTaxRegistrationNumbers("-").Replace(vbCrLf, " - ")

        txtInvoiceGreeting.Text = mobjPreferences.InvoiceGreeting
        txtInvoiceTerms.Text = mobjPreferences.GetInvoiceTerms

        ' With no terms text, the terms heading and rule are hidden as well.
        If mobjPreferences.GetInvoiceTerms = String.Empty Then
            lblTerms.Visible = False
            linTerms.Visible = False
        End If

        ' Notes that are empty or only whitespace hide the box; otherwise the trimmed text is
        ' shown.
        If mobjTransaction.ExternalNotes.Trim = String.Empty Then
            txtNotes.Visible = False
        Else
            txtNotes.Text = mobjTransaction.ExternalNotes.Trim
        End If

    End Sub

    Private Sub SetDataFields()
        ' Grouping on TransactionId makes the group header and footer wrap each transaction's
        ' lines.
        utlReport.SetGroupHeader(GroupHeaderOutside, clsLinqInvoice.menmCols.TransactionId)
        utlReport.SetField(txtDescription, clsLinqInvoice.menmCols.Description, "")
        utlReport.SetFieldQuantityFlexDecimal(txtQuantity, clsLinqInvoice.menmCols.Quantity, False)
        utlReport.SetFieldInvoiceUnitPrice(txtUnitPrice, clsLinqInvoice.menmCols.UnitPrice)
        utlReport.SetFieldCurrencyWithDollar(txtAmount, clsLinqInvoice.menmCols.Amount, True, False)
        ' The subtotal box uses the same Amount column as the line amounts.
        utlReport.SetFieldCurrencyWithDollar(txtSubTotal, clsLinqInvoice.menmCols.Amount, True, False)
        utlReport.SetFieldCurrencyWithDollar(txtGST, clsLinqInvoice.menmCols.GST, True, False)
        utlReport.SetFieldCurrencyWithDollar(txtPST, clsLinqInvoice.menmCols.PST, True, False)
        utlReport.SetFieldCurrencyWithDollar(txtTotal, clsLinqInvoice.menmCols.Total, True, False)

        ' Created in the Detail band so that their values follow the current row.
        mtxtQuanityLabel = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.QuantityLabel, "")
        mtxtGST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.GST, "")
        mtxtPST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.PST, "")
        ' The total page count is only known while printing, so it is read through this field in
        ' the footer event.
        minfPageCount = utlReport.CreateReportInfoField(PageFooter, "{PageCount}")

    End Sub
    Private Sub SetGuiStrings()
        lblInvoice.Text = utlMsg.GetString(utlMsgBase.Reports.RptInvoice, "", "", "")
        lblInvoiceDate.Text = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptInvoiceDate, "")
        lblInvoiceNumber.Text = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptInvoiceNumberSign, "")
        lblDescription.Text = utlMsg.GetString(utlMsgBase.Reports.RptDescription, "", "", "")
        lblQuantity.Text = utlMsg.GetString(utlMsgBase.Reports.RptQuantity, "", "", "")
        lblUnitPrice.Text = utlMsg.GetString(utlMsgBase.Reports.RptPrice, "", "", "")
        lblAmount.Text = utlMsg.GetString(utlMsgBase.Reports.RptAmount, "", "", "")
        lblSubTotal.Text = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptSubTotal, "")
        lblTotal.Text = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptTotal, "")
        lblTerms.Text = utlMsg.GetString(utlMsgBase.Reports.RptTermsAndConditions, "", "", "")

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.BeforePrint
        ' Runs once per row, before it prints; the unit label is appended after the quantity, e.g.
        ' "3" and "hrs" give "3 hrs".
        mobjInvoice.MatchHeights(txtDescription, txtQuantity, txtUnitPrice, txtAmount)

        txtQuantity.Text &= " " & mtxtQuanityLabel.Text
    End Sub

    Private Sub GroupFooterInside_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooterInside.BeforePrint
        ' For an HST-only business with a zero PST total, the PST row is hidden and the total
        ' label and value move up into its place.
        If mgrGXBusinessInformation.Settings.IsHSTOnly And CDec(txtPST.Value) = 0 Then
            lblPST.Visible = False
            txtPST.Visible = False
            lblTotal.Location = lblPST.Location
            txtTotal.Location = txtPST.Location
        End If
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.BeforePrint
        ' On a one-page invoice the page number is hidden and the footer collapses to zero height.
        If CInt(minfPageCount.Text) = 1 Then
            infPageNumber.Visible = False
            PageFooter.Height = 0
        End If
    End Sub

    ''' <summary>
    ''' Format fires once per detail row, which alternates the four line cells between two grey
    ''' shades.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' A Static local keeps its value between calls, so the first row gets Gainsboro, the
        ' second LightGray, and so on.
        Static blnAlt As Boolean = True
        If blnAlt Then
            txtDescription.BackColor = Color.Gainsboro
            txtQuantity.BackColor = Color.Gainsboro
            txtUnitPrice.BackColor = Color.Gainsboro
            txtAmount.BackColor = Color.Gainsboro
        Else
            txtDescription.BackColor = Color.LightGray
            txtQuantity.BackColor = Color.LightGray
            txtUnitPrice.BackColor = Color.LightGray
            txtAmount.BackColor = Color.LightGray
        End If
        blnAlt = Not blnAlt
    End Sub


End Class
