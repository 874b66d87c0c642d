Imports GrapeCity.ActiveReports
''' <summary>
''' Invoice layout built on an ActiveReports section report. The caller must set Transaction before
''' the report runs, because MapToReport reads mobjTransaction throughout and no code here guards
''' against it being Nothing.
''' </summary>
Friend Class rptInvoice06 : Inherits SectionReport
    ''' <summary>
    ''' Created in ReportStart over this report, so it is Nothing until then; it supplies label
    ''' sizing, address, contact and tax-registration text, and row-height matching.
    ''' </summary>
    Private mobjInvoice As utlInvoice
    ''' <summary>
    ''' Business and preference settings are read once, when the report object is constructed, not
    ''' at each run.
    ''' </summary>
    Private mobjBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings()
    Private mobjPreferences As clsGXPreferences = mgrGXPreferences.Settings()
    Private mobjTransaction As clsGXTransactions

    ''' <summary>
    ''' Hidden detail fields created in SetDataFields; mtxtQuanityLabel carries the unit label that
    ''' Detail_BeforePrint appends to each quantity.
    ''' </summary>
    Private mtxtQuanityLabel As SectionReportModel.TextBox
    Private mtxtGST As SectionReportModel.TextBox
    Private mtxtPST As SectionReportModel.TextBox
    ''' <summary>
    ''' Replaced in SetDataFields by a page-footer field bound to {PageCount}, which
    ''' PageFooter_BeforePrint reads to hide numbering on one-page invoices.
    ''' </summary>
    Private minfPageCount As New SectionReportModel.ReportInfo

    ''' <summary>
    ''' Write-only input to the report; there is no getter.
    ''' </summary>
    Public WriteOnly Property Transaction() As clsGXTransactions
        Set(ByVal objValue As clsGXTransactions)
            mobjTransaction = objValue
        End Set
    End Property

    Private Sub rptInvoice01_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Must come first, because the label calls below and MapToReport all go through
        ' mobjInvoice.
        mobjInvoice = New utlInvoice(Me)

        mobjInvoice.Labels.SetMedium()
        mobjInvoice.Labels.AddColons()
        mobjInvoice.Reset()

        SetColorControls()
        SetPages()
        SetGuiStrings()
        SetDataFields()
        ' MapToReport runs last, after bindings and label text are set, so its visibility and
        ' width changes act on the finished layout.
        MapToReport()
    End Sub

    Private Sub SetColorControls()
        Dim colBackDark As Color
        ' InvoiceColour is stored as an integer ARGB value; one colour paints the header
        ' backgrounds, the invoice title and both terms rules.
        colBackDark = Color.FromArgb(mobjPreferences.InvoiceColour)

        txtBusinessName.BackColor = colBackDark
        txtBusinessAddress.BackColor = colBackDark
        lblInvoice.ForeColor = colBackDark
        linTerms1.LineColor = colBackDark
        linTerms2.LineColor = colBackDark
    End Sub

    Private Sub SetPages()
        infPageNumber.FormatString = utlMsg.GetString(-1803261056, "", "", "") 'Page 1
    End Sub

    Private Sub MapToReport()
        ' Pairs a tax name with its rate: a rate of 0.05 formatted "P2" gives "5.00%" in an
        ' English culture, so the label reads like "GST (5.00%)" before the colon is added.
        Dim strFmt As String = "{0} ({1})"
        Dim stlInvoiceDetail As String

        txtBusinessName.Text = mobjBusiness.CompanyName
        ' The multi-line invoice address is flattened to one line by replacing each CRLF with ",
        ' ".
        txtBusinessAddress.Text = mobjInvoice.GetInvoiceAddress.Replace(vbCrLf, ", ")
        txtBusinessContact.Text = mobjInvoice.GetInvoiceContactLine("-")
        picLogo.Image = utlCmn.GetImageFromByteArray(mobjPreferences.InvoiceLogo)

        txtCustomer.Text = mobjTransaction.NameAndAddress
        txtInvoiceNumber.Text = mobjTransaction.Reference
        txtInvoiceDate.Text = mobjTransaction.TransactionDate.ToString(mgrGXStatic.StInvoiceDateFormat(mobjPreferences.InvoiceDateFormat).InvoiceDateFormat)

        ' With unit price hidden, its width goes to the description label and cell, so the row
        ' still spans the same total width.
        If mobjPreferences.InvoiceShowUnitPrice = False Then
            lblUnitPrice.Visible = False
            txtUnitPrice.Visible = False
            lblDescription.Width += txtUnitPrice.Width
            txtDescription.Width += txtUnitPrice.Width
        End If

        ' The paid stamp image is chosen by culture; unpaid transactions leave picPaid empty.
        If mobjTransaction.IsPaid Then
            If glbCulture.IsEnglish Then
                picPaid.Image = My.Resources.imgInvoicePaidEn
            Else
                picPaid.Image = My.Resources.imgInvoicePaidFr
            End If
        End If

        ' Each payment flag that is set adds ", " plus its name, and Substring(2) strips the
        ' leading separator: flags A and B build ", A, B", which prints as "A, B".
        stlInvoiceDetail = String.Empty
        If mobjTransaction.IsCharge Then stlInvoiceDetail &= ", " & utlMsg.GetString(-701556797, "", "", "") 'Charge
        If mobjTransaction.IsCash Then stlInvoiceDetail &= ", " & utlMsg.GetString(1503063214, "", "", "") 'Cash
        If mobjTransaction.IsCheque Then stlInvoiceDetail &= ", " & utlMsg.GetString(-231015098, "", "", "") 'Cheque
        If mobjTransaction.IsCreditCard Then stlInvoiceDetail &= ", " & utlMsg.GetString(-477213998, "", "", "") 'Credit Card
        If stlInvoiceDetail <> String.Empty Then
            txtPaidBy.Text = utlMsg.GetStringAddColon(-1484444626, "") & " " & stlInvoiceDetail.Substring(2)
        Else
            ' With no payment flag set, the paid-by line is blank rather than showing a bare
            ' label.
            txtPaidBy.Text = String.Empty
        End If

        lblGST.Text = utlMsg.AddColon(String.Format(strFmt, mobjBusiness.GSTName, Format(mobjTransaction.GSTRate, "P2")))
        lblPST.Text = utlMsg.AddColon(String.Format(strFmt, mobjBusiness.PSTName, Format(mobjTransaction.PSTRate, "P2")))
        ' Registration numbers come one per line and are joined into a single line with " · ".
        txtGSTPSTRegistration.Text = mobjInvoice.GetInvoiceTaxRegistrationNumbers("-").Replace(vbCrLf, " · ")

        txtInvoiceGreeting.Text = mobjPreferences.InvoiceGreeting

        'terms
        txtInvoiceTerms.Text = mobjPreferences.GetInvoiceTerms
        ' Empty terms hide the label and both rules; the text box has already been set to the
        ' empty text.
        If mobjPreferences.GetInvoiceTerms() = String.Empty Then
            lblTerms.Visible = False
            linTerms1.Visible = False
            linTerms2.Visible = False
        End If

        ' Notes are trimmed, so whitespace-only notes hide the box instead of printing a blank
        ' area.
        If mobjTransaction.ExternalNotes.Trim = String.Empty Then
            txtNotes.Visible = False
        Else
            txtNotes.Text = mobjTransaction.ExternalNotes.Trim
        End If
    End Sub

    ''' <summary>
    ''' Binds each control to a column of the invoice rows; the group header is keyed on
    ''' TransactionId, so each transaction forms one group.
    ''' </summary>
    Private Sub SetDataFields()
        'set fields
        utlReport.SetGroupHeader(GroupHeaderOutside, clsLinqInvoice.menmCols.TransactionId) 'Use in group header only

        utlReport.SetField(txtDescription, clsLinqInvoice.menmCols.Description, "")
        utlReport.SetFieldQuantityFlexDecimal(txtQuantity, clsLinqInvoice.menmCols.Quantity, False)
        utlReport.SetFieldInvoiceUnitPrice(txtUnitPrice, clsLinqInvoice.menmCols.UnitPrice)
        utlReport.SetFieldCurrencyWithDollar(txtAmount, clsLinqInvoice.menmCols.Amount, True, False)
        utlReport.SetFieldCurrencyWithDollar(txtSubTotal, clsLinqInvoice.menmCols.Amount, True, False)
        utlReport.SetFieldCurrencyWithDollar(txtGST, clsLinqInvoice.menmCols.GST, True, False)
        utlReport.SetFieldCurrencyWithDollar(txtPST, clsLinqInvoice.menmCols.PST, True, False)
        utlReport.SetFieldCurrencyWithDollar(txtTotal, clsLinqInvoice.menmCols.Total, True, False)

        'used to calculate page breaks
        mtxtQuanityLabel = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.QuantityLabel, "")
        mtxtGST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.GST, "")
        mtxtPST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.PST, "")

        ' PageCount is known only after pagination, and the ReportInfo field resolves it on each
        ' page.
        minfPageCount = utlReport.CreateReportInfoField(PageFooter, "{PageCount}")
    End Sub

    Private Sub SetGuiStrings()
        lblInvoice.Text = utlMsg.GetString(-58967092, "", "", "") 'HISTORIQUE-SOMMAIRE
        lblInvoiceDate.Text = utlMsg.GetStringAddColon(551761520, "") 'ReportDate
        lblInvoiceNumber.Text = utlMsg.GetStringAddColon(-1877401232, "") 'Report#

        lblDescription.Text = utlMsg.GetString(-1203825117, "", "", "") 'Description/Transaction
        lblQuantity.Text = utlMsg.GetString(795869968, "", "", "") 'Quantity
        lblUnitPrice.Text = utlMsg.GetString(1603936210, "", "", "") 'Price
        lblAmount.Text = utlMsg.GetString(532834465, "", "", "") 'Amount

        lblSubTotal.Text = utlMsg.GetStringAddColon(-1419759265, "") 'SubTotal
        lblTotal.Text = utlMsg.GetStringAddColon(395890783, "") 'Total

        lblTerms.Text = utlMsg.GetString(-1724402981, "", "", "") 'Terms and Conditions
    End Sub

    'Detail Section ----------------------------------------------------------------------------------------------
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Equalises the heights of the four cells, so a wrapped description does not leave its
        ' neighbours shorter; this runs before the quantity text is extended.
        mobjInvoice.MatchHeights(txtDescription, txtQuantity, txtUnitPrice, txtAmount)

        'Add Label to Text
        txtQuantity.Text += " " & mtxtQuanityLabel.Text
    End Sub

    ''' <summary>
    ''' For HST-only businesses with a zero PST on the transaction, the PST row is hidden and the
    ''' total row takes its place, so no gap remains.
    ''' </summary>
    Private Sub GroupFooterInside_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooterInside.BeforePrint
        If mgrGXBusinessInformation.Settings.IsHSTOnly And CDec(txtPST.Value) = 0 Then
            lblPST.Visible = False
            txtPST.Visible = False
            lblTotal.Location = lblPST.Location
            txtTotal.Location = txtPST.Location
        End If
    End Sub

    'Page Footer ----------------------------------------------------------------------------------------------
    Private Sub PageFooter_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        ' A one-page invoice drops the page number and collapses the footer height to zero.
        If CInt(minfPageCount.Text) = 1 Then
            Me.infPageNumber.Visible = False
            Me.PageFooter.Height = 0
        End If
    End Sub

    'Report Header ----------------------------------------------------------------------------------------------
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
    End Sub

    'Group Footer ----------------------------------------------------------------------------------------------
    Private Sub GroupFooterOutside_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooterOutside.Format

    End Sub
End Class
