' Builds a printed invoice from one transaction plus the stored business and preference settings.
' When the report starts, it creates a helper bound to the report, then sets colour, the page
' number format, the localized labels and the data bindings, and fills in the header values last.
' The Transaction property must be set before the report runs, because MapToReport reads it with
' no check. Business and preference settings are read once, when the instance is created.
' BeforePrint handlers then adjust each section as it prints: matching row heights, hiding the PST
' line, collapsing a single-page footer and stretching the reference block.
Imports DDCssLib

Partial Class rptInvoice01
    Private mobjInvoice As utlInvoice
    Private mobjBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings
    Private mobjPreferences As clsGXPreferences = mgrGXPreferences.Settings
    ''' <summary>
    ''' Has no default value; it is filled only through the Transaction property and is read by
    ''' MapToReport.
    ''' </summary>
    Private mobjTransaction As clsGXTransactions

#Region "Shared Properties"
    Public WriteOnly Property Transaction As clsGXTransactions
        Set(value As clsGXTransactions)
            mobjTransaction = value
        End Set
    End Property
#End Region
    Private Sub rptInvoice01_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        ' Created first, because MapToReport, Detail_BeforePrint and ReportHeader_BeforePrint all
        ' use this helper.
        mobjInvoice = New utlInvoice(Me)
        ' In a .NET custom numeric format, each backslash makes the next dot print as itself
        ' instead of acting as a decimal point.
        mobjInvoice.Labels.PhoneFormat = "000\.000\.0000"
        SetColorControls()
        SetPages()
        SetGuiStrings()
        SetDataFields()
        MapToReport()
    End Sub

    Private Sub SetColorControls()
        Dim objColour As System.Drawing.Color

        ' FromArgb takes one packed integer with alpha in the high byte, so a stored value whose
        ' alpha byte is zero gives a fully transparent line.
        objColour = System.Drawing.Color.FromArgb(mobjPreferences.InvoiceColour)
        Me.linColour.LineColor = objColour
    End Sub

    Private Sub SetPages()
        Me.infPageNumber.FormatString = utlMsg.GetString(utlMsgBase.frmReportViewer.PageFormatString, "", "", "")
    End Sub

    Private Sub MapToReport()
        Me.txtBusinessName.Text = mobjBusiness.CompanyName
        Me.txtBusinessAddress.Text = mobjInvoice.GetInvoiceAddressAndContact

        With Me.picLogo
            .Image = utlCmn.GetImageFromByteArray(mobjPreferences.InvoiceLogo)
        End With

        ' With no logo, the colour line and the business text move to x = 0, and the line is
        ' stretched to the full print width.
        If Me.picLogo.Image Is Nothing Then
            'logo hosition is re-set hear, because the image is set at run time.
            Me.linColour.Location = New PointF(0, Me.linColour.Top)
            Me.linColour.X2 = Me.PrintWidth
            Me.txtBusinessName.Location = New PointF(0, Me.txtBusinessName.Top)
            Me.txtBusinessAddress.Location = New PointF(0, Me.txtBusinessAddress.Top)
            'otherwise if there is a logo, the image is automatically alocated its position in the layou.
        End If

        Me.txtCustomer.Text = mobjTransaction.NameAndAddress
        Me.txtInvoiceDate.Text = mobjTransaction.TransactionDate.ToString(mgrGXStatic.StInvoiceDateFormat(mobjPreferences.InvoiceDateFormat).InvoiceDateFormat)
        Me.txtInvoiceNumber.Text = mobjTransaction.Reference

        ' Hiding the price column moves quantity right by the price width and widens description
        ' by the same amount, so the row still fills the page. The totals shape then starts at the
        ' new quantity position and runs to the right edge.
        If mobjPreferences.InvoiceShowUnitPrice = False Then
            lblUnitPrice.Visible = False
            txtUnitPrice.Visible = False
            cslPrice.Visible = False
            'shift the following controls by the width of the lblUnitPrice
            Me.lblQuantity.Location = New PointF(Me.lblQuantity.Left + Me.lblUnitPrice.Width, Me.lblQuantity.Top)
            Me.txtQuantity.Location = New PointF(Me.txtQuantity.Left + Me.txtUnitPrice.Width, Me.txtQuantity.Top)
            cslQuantity.Left = txtQuantity.Left
            'widen the columns of desctription and quantity
            Me.lblDescription.Width += Me.txtUnitPrice.Width
            Me.txtDescription.Width += Me.txtUnitPrice.Width
            'to cover remaining width with the shpTotals shape
            Me.shpTotals.Location = New PointF(Me.lblQuantity.Left, shpTotals.Top)
            Me.shpTotals.Width = Me.PrintWidth - Me.shpTotals.Left
        End If

        If mobjTransaction.IsPaid Then
            If glbCulture.IsEnglish Then
                Me.picPaid.Image = My.Resources.imgInvoicePaidEn
            Else
                Me.picPaid.Image = My.Resources.imgInvoicePaidFr
            End If
        End If

        ' Each payment flag that is set adds ", " plus its name. Substring(2) then removes the
        ' leading separator, so cash plus cheque becomes ", Cash, Cheque" and then "Cash, Cheque";
        ' with no flags set, the text is left empty.
        Dim strPaymentMethod As String = String.Empty
        With mobjTransaction
            If .IsCharge Then strPaymentMethod &= ", " & utlMsg.GetString(utlMsgBase.Reports.RptCharge, "", "", "")
            If .IsCash Then strPaymentMethod &= ", " & utlMsg.GetString(utlMsgBase.Reports.RptCash, "", "", "")
            If .IsCheque Then strPaymentMethod &= ", " & utlMsg.GetString(utlMsgBase.Reports.RptCheque, "", "", "")
            If .IsCreditCard Then strPaymentMethod &= ", " & utlMsg.GetString(utlMsgBase.Reports.RptCreditCard, "", "", "")
        End With
        If strPaymentMethod <> String.Empty Then
            Me.txtPaidBy.Text = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptPaidBy, "") & " " & strPaymentMethod.Substring(2)
        Else
            Me.txtPaidBy.Text = String.Empty
        End If
        Dim strFmt As String = "{0} ({1})"
        ' "P2" formats the rate as a percentage with two decimals, so a rate of 0.05 shows as "GST
        ' (5.00%)" in en-US (the spacing depends on culture).
        Me.lblGST.Text = String.Format(strFmt, mobjBusiness.GSTName, Format(mobjTransaction.GSTRate, "P2"))
        Me.lblPST.Text = String.Format(strFmt, mobjBusiness.PSTName, Format(mobjTransaction.PSTRate, "P2"))

        Me.txtGSTPSTRegistration.Text = mobjInvoice.GetInvoiceTaxRegistrationNumbers("-")
        Me.txtInvoiceGreeting.Text = mobjPreferences.InvoiceGreeting
        Me.txtInvoiceTerms.Text = mobjPreferences.GetInvoiceTerms

        ' The notes box is hidden when the notes are empty or only whitespace; otherwise the
        ' trimmed text is shown.
        If mobjTransaction.ExternalNotes.Trim = String.Empty Then
            Me.txtNotes.Visible = False
        Else
            Me.txtNotes.Text = mobjTransaction.ExternalNotes.Trim
        End If
    End Sub

    Private Sub SetDataFields()
        ' Groups rows by transaction id, so the group sections repeat for each transaction in the
        ' data.
        utlReport.SetGroupHeader(Me.GroupHeaderOutside, clsLinqInvoice.menmCols.TransactionId)
        utlReport.SetField(Me.txtDescription, clsLinqInvoice.menmCols.Description, "")
        ' The quantity, price and amount bindings here are the same controls whose layout
        ' MapToReport may shift afterwards.
        utlReport.SetFieldQuantityFlexDecimal(Me.txtQuantity, clsLinqInvoice.menmCols.Quantity, False)
        utlReport.SetFieldInvoiceUnitPrice(Me.txtUnitPrice, clsLinqInvoice.menmCols.UnitPrice)
        utlReport.SetFieldCurrencyWithDollar(Me.txtAmount, clsLinqInvoice.menmCols.Amount, True, False)

        utlReport.SetFieldCurrencyWithDollar(Me.txtSubTotal, clsLinqInvoice.menmCols.Amount, True, False)
        utlReport.SetFieldCurrencyWithDollar(Me.txtGST, clsLinqInvoice.menmCols.GST, True, False)
        utlReport.SetFieldCurrencyWithDollar(Me.txtPST, clsLinqInvoice.menmCols.PST, True, False)
        utlReport.SetFieldCurrencyWithDollar(Me.txtTotal, clsLinqInvoice.menmCols.Total, True, False)

        ' These hidden fields are added to the Detail section so that their bound values can be
        ' read while each row prints; the quantity label is read in Detail_BeforePrint.
        mtxtQuanityLabel = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.QuantityLabel, "")
        mtxtGST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.GST, "")
        mtxtPST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.PST, "")

        ' The page count is held in a report info field built in code; PageFooter_BeforePrint
        ' reads its text.
        minfPageCount = utlReport.CreateReportInfoField(PageFooter, "{PageCount}")
    End Sub

    Private Sub SetGuiStrings()
        Me.lblInvoice.Text = utlMsg.GetString(utlMsgBase.Reports.RptInvoice, "", "", "")
        Me.lblSoldTo.Text = utlMsg.GetString(utlMsgBase.Reports.RptSoldTo, "", "", "")
        Me.lblInvoiceDateLabel.Text = utlMsg.GetString(utlMsgBase.Reports.RptDate, "", "", "")
        Me.lblInvoiceNumberLabel.Text = utlMsg.GetString(utlMsgBase.Reports.RptReference, "", "", "")
        Me.lblDescription.Text = utlMsg.GetString(utlMsgBase.Reports.RptDescription, "", "", "")
        Me.lblQuantity.Text = utlMsg.GetString(utlMsgBase.Reports.RptQuantity, "", "", "")
        Me.lblUnitPrice.Text = utlMsg.GetString(utlMsgBase.Reports.RptPrice, "", "", "")
        Me.lblAmount.Text = utlMsg.GetString(utlMsgBase.Reports.RptAmount, "", "", "")
        Me.lblSubTotal.Text = utlMsg.GetString(utlMsgBase.Reports.RptSubTotal, "", "", "")
        Me.lblTotal.Text = utlMsg.GetString(utlMsgBase.Reports.RptTotal, "", "", "")
    End Sub

#Region "hidden field processing related"
    ''' <summary>
    ''' Stays Nothing until SetDataFields runs during ReportStart.
    ''' </summary>
    Private mtxtQuanityLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtGST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtPST As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region

    Private Sub Detail_BeforePrint(sender As Object, e As System.EventArgs) Handles Detail.BeforePrint
        ' Called before each row prints so the four row cells are sized together by the helper.
        mobjInvoice.MatchHeights(txtDescription, txtQuantity, txtUnitPrice, txtAmount)
        ' Appends the row's unit label to the quantity, so 3 with the label "hrs" prints as "3
        ' hrs".
        txtQuantity.Text &= " " & mtxtQuanityLabel.Text
    End Sub

    Private Sub GroupFooterInside_BeforePrint(sender As Object, e As System.EventArgs) Handles GroupFooterInside.BeforePrint
        ' When the business is HST only and this transaction's PST is zero, the PST line is hidden
        ' and the total moves into its place, so no gap is left. This reads the settings directly
        ' rather than through mobjBusiness.
        If mgrGXBusinessInformation.Settings.IsHSTOnly And CDec(txtPST.Value) = 0 Then
            lblPST.Visible = False
            txtPST.Visible = False
            lblTotal.Location = lblPST.Location
            txtTotal.Location = txtPST.Location
        End If
    End Sub

#Region "PageFooter"
    Private minfPageCount As New GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private Sub PageFooter_BeforePrint(sender As Object, e As System.EventArgs) Handles PageFooter.BeforePrint
        ' On a one-page invoice, the page number is hidden and the footer height is set to zero,
        ' so the footer takes no space.
        If CInt(minfPageCount.Text) = 1 Then
            Me.infPageNumber.Visible = False
            Me.PageFooter.Height = 0
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Adds the customer block's growth to the invoice number box. This is the current height minus
    ''' the size stored by the helper under the control's name, so a block designed at 1.0 that
    ''' grows to 1.4 makes the reference box 0.4 taller.
    ''' </summary>
    Private Sub ReportHeader_BeforePrint(sender As Object, e As System.EventArgs) Handles ReportHeader.BeforePrint
        'if the customer block is long, then shrink the reference block
        Me.txtInvoiceNumber.Height += Me.txtCustomer.Height - mobjInvoice.Sizes.Item(Me.txtCustomer.Name).Height
    End Sub

End Class
