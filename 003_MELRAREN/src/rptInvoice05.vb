' Builds a single-invoice section report. On ReportStart it creates a utlInvoice helper bound to
' this report and resets it, then colours controls, sets the page-number format, loads localized
' captions and binds detail and footer fields to invoice columns. Last, MapToReport copies
' business settings, preferences and the transaction into the header and footer controls. The
' Transaction property must be set before the report runs, because MapToReport reads it without a
' check. Format and BeforePrint handlers then adjust layout section by section: they fit labels to
' their text, join each row's quantity and unit, and hide the PST row or the page footer when they
' are not needed.
Option Explicit On
Option Strict On

Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.utlMsg

Friend Class rptInvoice05

#Region "Variables"
    ''' <summary>
    ''' Created in ReportStart; the detail and header handlers call it later, so they rely on
    ''' ReportStart having run first.
    ''' </summary>
    Private mobjInvoice As utlInvoice
    Private mobjBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings
    Private mobjPreferences As clsGXPreferences = mgrGXPreferences.Settings
    ''' <summary>
    ''' Set only through Transaction; MapToReport dereferences it, so a report run without it fails
    ''' there.
    ''' </summary>
    Private mobjTransaction As clsGXTransactions

    ''' <summary>
    ''' Hidden detail field bound to QuantityLabel; Detail_BeforePrint appends its text to each
    ''' row's quantity.
    ''' </summary>
    Private mtxtQuanityLabel As TextBox
    Private mtxtGST As TextBox
    Private mtxtPST As TextBox
    ''' <summary>
    ''' Replaced in SetDataFields by a page-footer field that evaluates {PageCount}, which
    ''' PageFooter_BeforePrint reads.
    ''' </summary>
    Private minfPageCount As New ReportInfo
#End Region

#Region "Properties"
    Public WriteOnly Property Transaction() As clsGXTransactions
        Set(ByVal value As clsGXTransactions)
            mobjTransaction = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Every control is filled and bound here, before any section's Format or BeforePrint handler
    ''' measures or moves it.
    ''' </summary>
    Private Sub rptInvoice01_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        mobjInvoice = New utlInvoice(Me)
        mobjInvoice.Labels.SetMedium()
        mobjInvoice.Labels.AddColons()

        Me.mobjInvoice.Reset()

        Me.SetColorControls()
        Me.SetPages()
        Me.SetGuiStrings()
        Me.SetDataFields()
        Me.MapToReport()
    End Sub
    Private Sub SetColorControls()
        ' InvoiceColour is stored as an ARGB integer; it sets the title's text colour, the contact
        ' line's colour and the column headers' background.
        Dim mclrControls As Color = Color.FromArgb(mobjPreferences.InvoiceColour)
        Me.lblInvoice.ForeColor = mclrControls

        Me.linContact.LineColor = mclrControls

        Me.lblDescription.BackColor = mclrControls
        Me.lblUnitPrice.BackColor = mclrControls
        Me.lblQuantity.BackColor = mclrControls
        Me.lblAmount.BackColor = mclrControls
    End Sub
    Private Sub SetPages()
        ' Page-number format; PageFooter_BeforePrint hides this control when the report has a
        ' single page.
        Me.infPageNumber.FormatString = GetString(-1803261056, "", "", "")
    End Sub
    Private Sub MapToReport()
        Dim Pattern As String = "{0} ({1})"
        Dim strPaymentMethod As String

        'Page Header
        Me.mobjInvoice.PhoneStack(txtContact1, Me.lblContact1, Me.txtContact2, Me.lblContact2, Me.txtContact3, Me.lblContact3)
        Me.mobjInvoice.WebStack(txtEmail, Me.txtWebAddress)

        Me.txtBusinessName.Text = mobjBusiness.CompanyName
        Me.txtBusinessAddress.Text = mobjInvoice.GetInvoiceAddress.Replace(vbCrLf, ", ")
        Me.txtEmail.Text = mobjBusiness.EMail
        Me.txtWebAddress.Text = mobjBusiness.WebAddress

        Me.picLogo.Image = utlCmn.GetImageFromByteArray(mobjPreferences.InvoiceLogo)

        Me.txtCustomer.Text = Me.mobjTransaction.NameAndAddress
        Me.txtInvoiceNumber.Text = Me.mobjTransaction.Reference
        Me.txtInvoiceDate.Text = Me.mobjTransaction.TransactionDate.ToString(mgrGXStatic.StInvoiceDateFormat(mobjPreferences.InvoiceDateFormat).InvoiceDateFormat)

        ' Hiding unit price frees its width, so the quantity column shifts right and description
        ' widens by that width. With unit price 1.0 wide and quantity at left 4.0, quantity moves
        ' to 5.0 and a 3.0-wide description becomes 4.0.
        If mobjPreferences.InvoiceShowUnitPrice = False Then
            lblUnitPrice.Visible = False
            txtUnitPrice.Visible = False
            Me.lblQuantity.Location = New System.Drawing.PointF(lblQuantity.Left + lblUnitPrice.Width, Me.lblQuantity.Top)
            Me.txtQuantity.Location = New System.Drawing.PointF(txtQuantity.Left + txtUnitPrice.Width, txtQuantity.Top)

            Me.lblDescription.Width = lblDescription.Width + txtUnitPrice.Width
            Me.txtDescription.Width = txtDescription.Width + txtUnitPrice.Width
        End If

        ' Unpaid invoices get no stamp image; paid ones get the English or French image by
        ' culture.
        If Me.mobjTransaction.IsPaid = True Then
            If glbCulture.IsEnglish Then
                Me.picPaid.Image = My.Resources.imgInvoicePaidEn
            Else
                Me.picPaid.Image = My.Resources.imgInvoicePaidFr
            End If
        End If


        ' The payment flags are checked separately, so one invoice can list several methods.
        strPaymentMethod = String.Empty
        If Me.mobjTransaction.IsCharge Then strPaymentMethod &= ", " & GetString(-701556797, "", "", "")
        If Me.mobjTransaction.IsCash Then strPaymentMethod &= ", " & GetString(1503063214, "", "", "")
        If Me.mobjTransaction.IsCheque Then strPaymentMethod &= ", " & GetString(-231015098, "", "", "")
        If Me.mobjTransaction.IsCreditCard Then strPaymentMethod &= ", " & GetString(-477213998, "", "", "")

        If strPaymentMethod <> String.Empty Then
            ' Each payment flag appends ", " and a name, so Substring(2) drops the leading
            ' separator. For example, ", Cash, Cheque" becomes "Cash, Cheque". An empty strPaymentMethod means
            ' no flags were set and leaves the line blank.
            Me.txtPaidBy.Text = GetStringAddColon(-1484444626, "") & " " & strPaymentMethod.Substring(2)
        Else
            Me.txtPaidBy.Text = String.Empty
        End If
        ' Each tax caption is the tax name followed by its rate in parentheses, formatted with P2.
        ' A rate of 0.05 shows as 5.00 with the culture's percent sign.
        Me.lblGST.Text = AddColon(String.Format(Pattern, mobjBusiness.GSTName, Format(Me.mobjTransaction.GSTRate, "P2")))
        Me.lblPST.Text = AddColon(String.Format(Pattern, mobjBusiness.PSTName, Format(Me.mobjTransaction.PSTRate, "P2")))

        ' Registration numbers come back separated by line breaks and are flattened onto one line
        ' joined by " - ".
        Me.txtGSTPSTRegistration.Text = Me.mobjInvoice.GetInvoiceTaxRegistrationNumbers("-").Replace(vbCrLf, " - ")
        Me.txtInvoiceGreeting.Text = Me.mobjPreferences.InvoiceGreeting
        Me.txtInvoiceTerms.Text = Me.mobjPreferences.GetInvoiceTerms

        ' With no terms, the caption is hidden as well, so no orphan label prints.
        If Me.mobjPreferences.GetInvoiceTerms = String.Empty Then
            Me.lblTerms.Visible = False
        End If

        ' Notes are trimmed first, so whitespace-only notes count as empty and hide the box.
        If Me.mobjTransaction.ExternalNotes.Trim = String.Empty Then
            Me.txtNotes.Visible = False
        Else
            Me.txtNotes.Text = Me.mobjTransaction.ExternalNotes.Trim
        End If

    End Sub
    Private Sub SetDataFields()
        ' Detail rows are grouped by TransactionId.
        utlReport.SetGroupHeader(Me.GroupHeaderOutside, clsLinqInvoice.menmCols.TransactionId)

        utlReport.SetField(Me.txtDescription, clsLinqInvoice.menmCols.Description, "")
        utlReport.SetFieldQuantityFlexDecimal(Me.txtQuantity, clsLinqInvoice.menmCols.Quantity, False)
        utlReport.SetFieldInvoiceUnitPrice(Me.txtUnitPrice, clsLinqInvoice.menmCols.UnitPrice)

        utlReport.SetFieldCurrencyWithDollar(Me.txtAmount, clsLinqInvoice.menmCols.Amount, True, False)
        ' The subtotal is bound to the same Amount column as the line amount.
        utlReport.SetFieldCurrencyWithDollar(Me.txtSubTotal, clsLinqInvoice.menmCols.Amount, True, False)
        utlReport.SetFieldCurrencyWithDollar(Me.txtGST, clsLinqInvoice.menmCols.GST, True, False)
        utlReport.SetFieldCurrencyWithDollar(Me.txtPST, clsLinqInvoice.menmCols.PST, True, False)
        utlReport.SetFieldCurrencyWithDollar(Me.txtTotal, clsLinqInvoice.menmCols.Total, True, False)

        ' Hidden fields sit in Detail so that per-row column values can be read while each row
        ' prints.
        Me.mtxtQuanityLabel = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.QuantityLabel, "")
        Me.mtxtGST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.GST, "")
        Me.mtxtPST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.PST, "")
        Me.minfPageCount = utlReport.CreateReportInfoField(PageFooter, "{PageCount}")
    End Sub
    Private Sub SetGuiStrings()
        'Page Header
        Me.lblInvoice.Text = UCase(GetString(-58967092, "", "", ""))
        Me.lblInvoiceDate.Text = GetStringAddColon(551761520, "")
        Me.lblInvoiceNumber.Text = GetStringAddColon(-1877401232, "")

        'Detail
        Me.lblDescription.Text = GetString(-1203825117, "", "", "")
        Me.lblQuantity.Text = GetString(795869968, "", "", "")
        Me.lblUnitPrice.Text = GetString(1603936210, "", "", "")
        Me.lblAmount.Text = GetString(532834465, "", "", "")

        'Page Footer
        Me.lblSubTotal.Text = GetStringAddColon(-1419759265, "")
        Me.lblTotal.Text = GetStringAddColon(395890783, "")
        Me.lblTerms.Text = GetString(-1724402981, "", "", "")
    End Sub
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Passes all four detail cells to the helper so they are handled as one row.
        Me.mobjInvoice.MatchHeights(txtDescription, txtQuantity, txtUnitPrice, txtAmount)

        ' Runs per row. A quantity of 3 with label "hrs" prints "3 hrs". An empty label still
        ' leaves a trailing space.
        Me.txtQuantity.Text &= " " & mtxtQuanityLabel.Text
    End Sub
    Private Sub GroupFooterInside_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooterInside.BeforePrint
        ' An HST-only business with zero PST drops the PST row, and the total moves into the PST
        ' row's position so no gap remains.
        If mgrGXBusinessInformation.Settings.IsHSTOnly And CDec(txtPST.Value) = 0 Then
            Me.lblPST.Visible = False
            Me.txtPST.Visible = False
            Me.lblTotal.Location = Me.lblPST.Location
            Me.txtTotal.Location = Me.txtPST.Location
        End If
    End Sub
    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        ' Single-page invoices hide the page number and collapse the footer to zero height.
        If CInt(minfPageCount.Text) = 1 Then
            Me.infPageNumber.Visible = False
            Me.PageFooter.Height = 0
        End If
    End Sub
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' Each label shrinks to its measured text width, and its value box is placed right after
        ' it. A label at X 5.0 measuring 0.8 puts the value at 5.8.
        Me.lblInvoiceNumber.Width = Me.CurrentPage.MeasureText(Me.lblInvoiceNumber.Text, Me.lblInvoiceNumber.Font).Width
        Me.lblInvoiceDate.Width = Me.CurrentPage.MeasureText(Me.lblInvoiceDate.Text, Me.lblInvoiceDate.Font).Width

        Me.txtInvoiceNumber.Location = New System.Drawing.PointF(Me.lblInvoiceNumber.Location.X + Me.lblInvoiceNumber.Width, Me.txtInvoiceNumber.Location.Y)
        Me.txtInvoiceDate.Location = New System.Drawing.PointF(Me.lblInvoiceDate.Location.X + Me.lblInvoiceDate.Width, Me.txtInvoiceDate.Location.Y)

        ' The contact line ends 0.1 past the value GetLongest returns for the four contact texts.
        Me.linContact.X2 = Me.mobjInvoice.GetLongest(Me.txtBusinessName, Me.txtBusinessAddress, Me.txtEmail, Me.txtWebAddress) + 0.1!
    End Sub
    Private Sub GroupFooterOutside_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooterOutside.Format
        ' The paid-by box is sized to its text plus a 0.2 margin.
        Me.txtPaidBy.Width = Me.CurrentPage.MeasureText(Me.txtPaidBy.Text, Me.txtPaidBy.Font).Width + 0.2!
    End Sub
#End Region

End Class
