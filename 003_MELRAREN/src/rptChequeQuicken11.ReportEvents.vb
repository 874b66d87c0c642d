' Fills a cheque layout from a template, a transaction, an optional pay cheque and a collection of
' detail lines, all handed in through write-only properties before the report runs. ReportStart
' prepares fields and swaps captions for non-English use. The report header then formats the
' cheque face, and the page header builds a stub subreport that two subreport controls share. The
' group headers copy detail lines into fixed, numbered text boxes, looked up by name through
' SetControlValue. Group 1 serves ordinary cheques and group 2 payroll, and the presence of a pay
' cheque alone selects the payroll path.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document.Section

Partial Friend Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Footer text boxes that SetControlValue flags as accrual labels while GroupHeader2 formats;
    ''' GroupFooter2_Format later widens each one, so the list links the two events.
    ''' </summary>
    Private mlstFooterAccrual As New List(Of TextBox)

    ''' <summary>
    ''' Must be set before the report runs, because both header Format handlers read the template's
    ''' flags and formats with no null check.
    ''' </summary>
    Public WriteOnly Property ChequeTemplate() As clsGXChequeTemplates
        Set(ByVal value As clsGXChequeTemplates)
            mobjChequeTemplate = value
        End Set
    End Property

    ''' <summary>
    ''' Cheque number printed for non-payroll cheques only; payroll cheques take the number from the
    ''' pay cheque instead.
    ''' </summary>
    Public WriteOnly Property ChequeNumber() As String
        Set(ByVal value As String)
            mstrChequeNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Required: supplies the name and address, date, amount and memo used by both the cheque face
    ''' and the stub.
    ''' </summary>
    Public WriteOnly Property Transaction() As clsGXTransactions
        Set(ByVal value As clsGXTransactions)
            mobjTransaction = value
        End Set
    End Property

    ''' <summary>
    ''' Optional; setting it makes IsPayroll true, which switches the detail group, the stub
    ''' subreport type and the cheque number source.
    ''' </summary>
    Public WriteOnly Property PayCheque() As clsGXPayCheques
        Set(ByVal value As clsGXPayCheques)
            mobjPayCheque = value
        End Set
    End Property

    ''' <summary>
    ''' Elements must be clsLinqChequeLinePayroll when a pay cheque is set and clsLinqChequeLine
    ''' otherwise, because the For Each loops convert each element to that type.
    ''' </summary>
    Public WriteOnly Property Data() As ICollection
        Set(ByVal value As ICollection)
            mobjDetails = value
        End Set
    End Property

    Private ReadOnly Property IsPayroll() As Boolean
        Get
            Return mobjPayCheque IsNot Nothing
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Loads the employee from the pay cheque on first use and caches it, so the repeated calls in
    ''' PageHeader_Format fetch it once; it returns Nothing for non-payroll cheques.
    ''' </summary>
    Private Function GetEmployee() As clsGXEmployees
        If (mobjEmployee Is Nothing) AndAlso
           (mobjPayCheque IsNot Nothing) Then

            'Get default job title information
            mobjEmployee = mobjPayCheque.GetEmployee
        End If

        Return mobjEmployee
    End Function

    ''' <summary>
    ''' Runs once before any section formats, so captions are already replaced when the headers and
    ''' footers render.
    ''' </summary>
    Private Sub ChequeQuicken11Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetFields()
        FillFrenchCaptions()
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        Dim objBusinessInfo As clsGXBusinessInformation = mgrGXBusinessInformation.Settings()
        Dim objPayrollPreference As clsGXPayrollSettings = mgrGXPayrollSettings.Settings()
        Dim strDateFormat As String
        Dim strDate As String

        'Populate the Business Information control
        If mobjChequeTemplate.ShowBusinessInformation Then
            txtCompanyInfo.Text = objBusinessInfo.LetterHead
        Else
            txtCompanyInfo.Text = String.Empty
        End If

        'Populate the Payee Information control
        txtPayeeInfo.Text = mobjTransaction.NameAndAddress

        'Populate the Payee Single Line Information control
        Dim arrLines() As String = mobjTransaction.NameAndAddress.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' The single payee line is the first non-empty line of the name and address: "A" & vbCrLf
        ' & vbCrLf & "B" splits to {"A","B"} and prints "A".
        If arrLines.Length > 0 And mobjChequeTemplate.ShowSinglePayeeLine Then
            txtSinglePayeeLine.Text = arrLines(0)
        Else
            txtSinglePayeeLine.Text = String.Empty
        End If

        '//Get the formatted date from the reference string
        strDateFormat = mgrGXStatic.StChequeDateFormat(mobjChequeTemplate.ChequeDateFormat).ChequeDateFormat
        strDate = mobjTransaction.TransactionDate.ToString(strDateFormat)

        ' Each date box holds one character, so with "ddMMyyyy" the eight boxes get the two day
        ' digits, two month digits and four year digits in order.
        Me.txtDate1.Text = strDate.Substring(0, 1)
        Me.txtDate2.Text = strDate.Substring(1, 1)
        Me.txtDate3.Text = strDate.Substring(2, 1)
        Me.txtDate4.Text = strDate.Substring(3, 1)
        Me.txtDate5.Text = strDate.Substring(4, 1)
        Me.txtDate6.Text = strDate.Substring(5, 1)
        Me.txtDate7.Text = strDate.Substring(6, 1)
        Me.txtDate8.Text = strDate.Substring(7, 1)

        ' Labels come from the format string itself, upper-cased: "ddMMyyyy" gives D, D, M, M, Y,
        ' Y, Y, Y over the matching boxes.
        Me.txtDateLabel1.Text = UCase(strDateFormat.Substring(0, 1))
        Me.txtDateLabel2.Text = UCase(strDateFormat.Substring(1, 1))
        Me.txtDateLabel3.Text = UCase(strDateFormat.Substring(2, 1))
        Me.txtDateLabel4.Text = UCase(strDateFormat.Substring(3, 1))
        Me.txtDateLabel5.Text = UCase(strDateFormat.Substring(4, 1))
        Me.txtDateLabel6.Text = UCase(strDateFormat.Substring(5, 1))
        Me.txtDateLabel7.Text = UCase(strDateFormat.Substring(6, 1))
        Me.txtDateLabel8.Text = UCase(strDateFormat.Substring(7, 1))

        'Determine if the Company Logo should be displayed
        If mobjChequeTemplate.ShowCompanyLogo Then
            ' When the logo bytes give no image, the picture control keeps its designed size and
            ' content.
            Dim imgLogo As System.Drawing.Image = utlCmn.GetImageFromByteArray(mobjChequeTemplate.CompanyLogo)
            If imgLogo IsNot Nothing Then
                ' Pixels divided by dots per inch gives the size in inches: a 300-pixel-wide logo
                ' at 150 dpi becomes 2 wide.
                Me.picLogo.Size = New SizeF(imgLogo.Width / imgLogo.HorizontalResolution, imgLogo.Height / imgLogo.VerticalResolution)
                Me.picLogo.Image = imgLogo
            End If
        End If

        'Populate the Cheque Number control
        If mobjChequeTemplate.ShowChequeNumber Then
            ' Payroll cheques print the pay cheque's own number; other cheques print the value
            ' passed through ChequeNumber.
            If IsPayroll Then
                txtChequeNumber.Text = mobjPayCheque.ChequeNumber
            Else
                txtChequeNumber.Text = mstrChequeNumber
            End If
        Else
            txtChequeNumber.Text = String.Empty
        End If

        If mobjChequeTemplate.ShowDollarSign Then
            txtDollarSign.Visible = True
        Else
            txtDollarSign.Visible = False
        End If

        ' Four asterisks, thousands separators and two decimals: 1234.5 prints as "****1,234.50".
        Me.txtChequeAmount.Text = "****" + Format(mobjTransaction.Amount, "#,##0.00")
        Me.txtChequeAmountWords.Text = utlCmn.ConvertToWords(mobjTransaction.Amount)

        If mobjChequeTemplate.ShowMemo Then
            If mobjChequeTemplate.ShowMemoLabel Then
                ' The label text comes from the message store; English puts the colon right after
                ' the label, other languages put a space before it.
                If glbCulture.IsEnglish Then
                    txtMemo.Text = utlMsg.GetString(-1728588735, String.Empty, "", "") & ": " & mobjTransaction.Memo
                Else
                    txtMemo.Text = utlMsg.GetString(-1728588735, String.Empty, "", "") & " : " & mobjTransaction.Memo
                End If
            Else
                txtMemo.Text = mobjTransaction.Memo
            End If
        Else
            txtMemo.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Builds the stub's business name, payee, date, cheque number and pay period end, then hands
    ''' them to a stub subreport.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        Dim objBusinessInfo As clsGXBusinessInformation = mgrGXBusinessInformation.Settings()
        Dim objPayrollPreference As clsGXPayrollSettings = mgrGXPayrollSettings.Settings()
        Dim strBusinessName As String
        Dim strPayee As String
        Dim strDate As String
        Dim strChequeNumber As String
        Dim strPayPeriodEndDate As String
        Dim strName As String

        'Get the business name
        If mobjChequeTemplate.ShowBusinessInformation Then
            strBusinessName = objBusinessInfo.CompanyName
        Else
            strBusinessName = String.Empty
        End If

        ' The stub uses its own format index, ChequeStubFormat, so its date can differ from the
        ' eight-box date on the cheque face.
        Dim strDateFormat As String = mgrGXStatic.StChequeDateFormat(mobjChequeTemplate.ChequeStubFormat).ChequeDateFormat

        'Get the date
        strDate = mobjTransaction.TransactionDate.ToString(strDateFormat)

        'Get the payee and JobTitle for payroll(optional)
        If (Not IsNothing(mobjPayCheque)) And (mgrGXPayrollSettings.Settings.ShowEmployeeNumberOnCheque) Then
            Dim emp As clsGXEmployees = mgrGXEmployees.GetByKey(mobjPayCheque.EmployeeID)
            strName = emp.EmployeeNumber & " - " & mobjTransaction.NameAndAddress
        Else
            strName = mobjTransaction.NameAndAddress
        End If

        Dim arrLines() As String = strName.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Only the first non-empty line is kept, so the stub shows the name without the address.
        If arrLines.Length > 0 Then
            strPayee = arrLines(0)
        Else
            strPayee = String.Empty
        End If

        ' A non-blank job title is trimmed and appended in parentheses; GetEmployee is Nothing
        ' without a pay cheque, so ordinary cheques never get one.
        If GetEmployee() IsNot Nothing Then
            If GetEmployee().JobTitle.Trim <> String.Empty Then
                strPayee = strPayee & " (" & GetEmployee().JobTitle.Trim & ")"
            End If
        End If

        'Get the cheque number
        If mobjChequeTemplate.ShowChequeNumber Then
            If IsPayroll Then
                strChequeNumber = mobjPayCheque.ChequeNumber
            Else
                strChequeNumber = mstrChequeNumber
            End If
        Else
            strChequeNumber = String.Empty
        End If

        'Get the Pay period date
        If mobjPayCheque Is Nothing Then
            strPayPeriodEndDate = String.Empty
        Else
            strPayPeriodEndDate = mobjPayCheque.PayPeriodEndDate.ToString(strDateFormat)
        End If

        ' One subreport instance is assigned to both the detail and page-header subreport
        ' controls; the payroll variant also takes the pay period end date.
        If mobjPayCheque Is Nothing Then
            Dim rptCheckStubSubDs As New rptChequeStubHeaderSub(mobjChequeTemplate, strBusinessName, strPayee, strDate, strChequeNumber)
            Me.subStubDetail.Report = rptCheckStubSubDs
            Me.subStubPageHeader.Report = rptCheckStubSubDs
        Else
            Dim rptCheckStubSubDs As New rptChequeStubHeaderPayrollSub(mobjChequeTemplate, strBusinessName, strPayee, strDate, strPayPeriodEndDate, strChequeNumber)
            Me.subStubDetail.Report = rptCheckStubSubDs
            Me.subStubPageHeader.Report = rptCheckStubSubDs
        End If

    End Sub

    ''' <summary>
    ''' Group 1 holds the invoice-style detail boxes and is filled only for non-payroll cheques, the
    ''' mirror of GroupHeader2 below.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If Not IsPayroll Then
            ProcessOther()
        End If
    End Sub

    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format
        If IsPayroll Then
            ProcessPayroll()
        End If
    End Sub

    ''' <summary>
    ''' Applies the one-unit widening to the collected footer accrual labels; SetControlValue widens
    ''' the header copies directly when it sets them.
    ''' </summary>
    Private Sub GroupFooter2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter2.Format
        If IsPayroll Then
            For Each txtBox As TextBox In mlstFooterAccrual
                With txtBox
                    .Width = .Width + 1.0F
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes one numbered row per payroll line starting at 1, then blanks the unused rows up to 18
    ''' with empty names and "0" amounts. With 18 or more lines the While loop does nothing.
    ''' </summary>
    Private Sub ProcessPayroll()

        Dim iCount As Integer = 1

        For Each objCheckLine As clsLinqChequeLinePayroll In mobjDetails
            ' IsAccruedValue goes in as both the label and the amount flag, so an accrued pay type
            ' is bolded and widened; the amount call below passes it only as the amount flag, so
            ' the amount is bolded but keeps its width.
            SetControlValue(GroupHeader2, GroupFooter2, "txtPay{0}{1}", iCount, objCheckLine.PayType, objCheckLine.IsAccruedValue, objCheckLine.IsAccruedValue)
            SetControlValue(GroupHeader2, GroupFooter2, "txtHours{0}{1}", iCount, objCheckLine.Hours.ToString)
            SetControlValue(GroupHeader2, GroupFooter2, "txtRate{0}{1}", iCount, objCheckLine.Rate.ToString)
            SetControlValue(GroupHeader2, GroupFooter2, "txtPay{0}Amt{1}", iCount, objCheckLine.PayAmount.ToString, , objCheckLine.IsAccruedValue)
            SetControlValue(GroupHeader2, GroupFooter2, "txtPay{0}Ytd{1}", iCount, objCheckLine.PayAmountYTD.ToString)
            SetControlValue(GroupHeader2, GroupFooter2, "txtBen{0}{1}", iCount, objCheckLine.Benefit)
            SetControlValue(GroupHeader2, GroupFooter2, "txtBen{0}Amt{1}", iCount, objCheckLine.BenAmount.ToString)
            SetControlValue(GroupHeader2, GroupFooter2, "txtBen{0}Ytd{1}", iCount, objCheckLine.BenAmountYTD.ToString)
            SetControlValue(GroupHeader2, GroupFooter2, "txtDed{0}{1}", iCount, objCheckLine.Deduction)
            SetControlValue(GroupHeader2, GroupFooter2, "txtDed{0}Amt{1}", iCount, objCheckLine.DedAmount.ToString)
            SetControlValue(GroupHeader2, GroupFooter2, "txtDed{0}Ytd{1}", iCount, objCheckLine.DedAmountYTD.ToString)

            iCount += 1
        Next

        While iCount <= 18
            SetControlValue(GroupHeader2, GroupFooter2, "txtPay{0}{1}", iCount, "")
            SetControlValue(GroupHeader2, GroupFooter2, "txtHours{0}{1}", iCount, "0")
            SetControlValue(GroupHeader2, GroupFooter2, "txtRate{0}{1}", iCount, "0")
            SetControlValue(GroupHeader2, GroupFooter2, "txtPay{0}Amt{1}", iCount, "0")
            SetControlValue(GroupHeader2, GroupFooter2, "txtPay{0}Ytd{1}", iCount, "0")
            SetControlValue(GroupHeader2, GroupFooter2, "txtBen{0}{1}", iCount, "")
            SetControlValue(GroupHeader2, GroupFooter2, "txtBen{0}Amt{1}", iCount, "0")
            SetControlValue(GroupHeader2, GroupFooter2, "txtBen{0}Ytd{1}", iCount, "0")
            SetControlValue(GroupHeader2, GroupFooter2, "txtDed{0}{1}", iCount, "")
            SetControlValue(GroupHeader2, GroupFooter2, "txtDed{0}Amt{1}", iCount, "0")
            SetControlValue(GroupHeader2, GroupFooter2, "txtDed{0}Ytd{1}", iCount, "0")
            iCount += 1
        End While

    End Sub

    ''' <summary>
    ''' Fills the header and the footer copy of one numbered text box. {0} becomes "" for the header
    ''' and "Footer" for the footer, so "txtPay{0}Amt{1}" with index 3 targets txtPayAmt3 and
    ''' txtPayFooterAmt3. Only controls whose exact type is TextBox match; a name with no match is
    ''' silently skipped.
    ''' </summary>
    Private Sub SetControlValue(objHead As GroupHeader, objFoot As GroupFooter, strPartialControlName As String, intIndex As Integer, strValue As String, Optional blnIsAccrualLabel As Boolean = False, Optional blnIsAccrualAmount As Boolean = False)
        Try

            Dim txtBox As TextBox

            Dim strControlName As String = String.Format(strPartialControlName, "", intIndex)
            'Populate the Header Control
            For Each objControl As ARControl In objHead.Controls
                If objControl.GetType Is GetType(TextBox) AndAlso objControl.Name = strControlName Then
                    txtBox = CType(objControl, TextBox)
                    txtBox.Value = strValue
                    ' Accrual entries are bolded. A header label is widened at once, while footer
                    ' labels are only queued in mlstFooterAccrual for GroupFooter2_Format to
                    ' widen.
                    If blnIsAccrualLabel Or blnIsAccrualAmount Then
                        txtBox.Font = txtBox.Font.GetBold()
                        If blnIsAccrualLabel Then
                            With txtBox
                                .Width = .Width + 1.0F
                            End With
                        End If
                    End If
                End If
            Next

            'Populate the Footer Control
            strControlName = String.Format(strPartialControlName, "Footer", intIndex)
            For Each objControl As ARControl In objFoot.Controls
                If objControl.GetType Is GetType(TextBox) AndAlso objControl.Name = strControlName Then
                    txtBox = CType(objControl, TextBox)
                    txtBox.Value = strValue
                    If blnIsAccrualLabel Or blnIsAccrualAmount Then
                        txtBox.Font = txtBox.Font.GetBold()
                        If blnIsAccrualLabel Then
                            mlstFooterAccrual.Add(txtBox)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            ' An exception is shown to the user and swallowed, so the report keeps formatting and
            ' the remaining calls still run.
            utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
        End Try
    End Sub

    ''' <summary>
    ''' Each detail line fills two rows: its left values at index iCount (1–18) and its right values
    ''' at iCount + 18 (19–36). The second line, for example, writes txtDescription2 and
    ''' txtDescription20. The function sets no return value.
    ''' </summary>
    Private Function ProcessOther() As Boolean

        Dim iCount As Integer = 1

        For Each objCheckLine As clsLinqChequeLine In mobjDetails
            SetControlValue(GroupHeader1, GroupFooter1, "txtDescription{0}{1}", iCount, objCheckLine.DescriptionLeft)
            SetControlValue(GroupHeader1, GroupFooter1, "txtInvoice{0}{1}", iCount, objCheckLine.InvoiceLeft)
            SetControlValue(GroupHeader1, GroupFooter1, "txtAmount{0}{1}", iCount, objCheckLine.AmountLeft.ToString)
            SetControlValue(GroupHeader1, GroupFooter1, "txtGST{0}{1}", iCount, objCheckLine.GSTLeft.ToString)
            SetControlValue(GroupHeader1, GroupFooter1, "txtPST{0}{1}", iCount, objCheckLine.PSTLeft.ToString)
            SetControlValue(GroupHeader1, GroupFooter1, "txtTotal{0}{1}", iCount, objCheckLine.TotalLeft.ToString)

            SetControlValue(GroupHeader1, GroupFooter1, "txtDescription{0}{1}", iCount + 18, objCheckLine.DescriptionRight)
            SetControlValue(GroupHeader1, GroupFooter1, "txtInvoice{0}{1}", iCount + 18, objCheckLine.InvoiceRight)
            SetControlValue(GroupHeader1, GroupFooter1, "txtAmount{0}{1}", iCount + 18, objCheckLine.AmountRight.ToString)
            SetControlValue(GroupHeader1, GroupFooter1, "txtGST{0}{1}", iCount + 18, objCheckLine.GSTRight.ToString)
            SetControlValue(GroupHeader1, GroupFooter1, "txtPST{0}{1}", iCount + 18, objCheckLine.PSTRight.ToString)
            SetControlValue(GroupHeader1, GroupFooter1, "txtTotal{0}{1}", iCount + 18, objCheckLine.TotalRight.ToString)

            iCount += 1
        Next

        ' Blanks both halves of every unused row, left and right, up to row 18.
        While iCount <= 18
            SetControlValue(GroupHeader1, GroupFooter1, "txtDescription{0}{1}", iCount, "")
            SetControlValue(GroupHeader1, GroupFooter1, "txtInvoice{0}{1}", iCount, "")
            SetControlValue(GroupHeader1, GroupFooter1, "txtAmount{0}{1}", iCount, "0")
            SetControlValue(GroupHeader1, GroupFooter1, "txtGST{0}{1}", iCount, "0")
            SetControlValue(GroupHeader1, GroupFooter1, "txtPST{0}{1}", iCount, "0")
            SetControlValue(GroupHeader1, GroupFooter1, "txtTotal{0}{1}", iCount, "0")

            SetControlValue(GroupHeader1, GroupFooter1, "txtDescription{0}{1}", iCount + 18, "")
            SetControlValue(GroupHeader1, GroupFooter1, "txtInvoice{0}{1}", iCount + 18, "")
            SetControlValue(GroupHeader1, GroupFooter1, "txtAmount{0}{1}", iCount + 18, "0")
            SetControlValue(GroupHeader1, GroupFooter1, "txtGST{0}{1}", iCount + 18, "0")
            SetControlValue(GroupHeader1, GroupFooter1, "txtPST{0}{1}", iCount + 18, "0")
            SetControlValue(GroupHeader1, GroupFooter1, "txtTotal{0}{1}", iCount + 18, "0")

            iCount += 1
        End While

    End Function

    ''' <summary>
    ''' When the language is not English, fixed French captions replace the designed text on the
    ''' header and footer labels and the reprint box; English keeps the designed captions.
    ''' </summary>
    Private Sub FillFrenchCaptions()

        If prxLanguage.IsEnglish = False Then
            Me.lblTotal2.Text = "Total"
            Me.lblDescription1.Text = "Note"
            Me.lblDeduction.Text = "Retenue"
            Me.lblBenefitYtd.Text = "DDA"
            Me.lblBenefitAmount.Text = "Montant"
            Me.lblBenefit.Text = "Avantages sociaux"
            Me.lblPayYtd.Text = "DDA"
            Me.lblPayAmount.Text = "Montant"
            Me.lblDeductionYtd.Text = "DDA"
            Me.lblPayType.Text = "Type de paie"
            Me.lblDescriptionFooter1.Text = "Note"
            Me.lblGST2.Text = "TPS"
            Me.lblPST2.Text = "TVP"
            Me.lblAmount2.Text = "Montant"
            Me.lblInvoice2.Text = "Référence"
            Me.lblDescription2.Text = "Note"
            Me.lblTotal1.Text = "Total"
            Me.lblGST1.Text = "TPS"
            Me.lblPST1.Text = "TVP"
            Me.lblAmount1.Text = "Montant"
            Me.lblInvoice1.Text = "Référence"
            Me.lblHours.Text = "Heures"
            Me.lblTotalFooter2.Text = "Total"
            Me.lblDeductionAmountFooter.Text = "Montant"
            Me.lblDeductionFooter.Text = "Retenue"
            Me.lblBenefitYtdFooter.Text = "DDA"
            Me.lblBenefitAmountFooter.Text = "Montant"
            Me.lblBenefitFooter.Text = "Avantages sociaux"
            Me.lblPayYtdFooter.Text = "DDA"
            Me.lblPayAmountFooter.Text = "Montant"
            Me.lblDeductionAmount.Text = "Montant"
            Me.lblPayTypeFooter.Text = "Type de paie"
            Me.lblDeductionYtdFooter.Text = "DDA"
            Me.lblGSTFooter2.Text = "TPS"
            Me.lblPSTFooter2.Text = "TVP"
            Me.lblAmountFooter2.Text = "Montant"
            Me.lblInvoiceFooter2.Text = "Référence"
            Me.lblDescriptionFooter2.Text = "Note"
            Me.lblTotalFooter1.Text = "Total"
            Me.lblGSTFooter1.Text = "TPS"
            Me.lblPSTFooter1.Text = "TVP"
            Me.lblAmountFooter1.Text = "Montant"
            Me.lblInvoiceFooter1.Text = "Référence"
            Me.lblHoursFooter.Text = "Heures"
            Me.txtReprint.Text = "Réimpression"
            Me.lblRate.Text = "Taux"
            Me.lblRateFooter.Text = "Taux"
        End If


    End Sub

End Class
