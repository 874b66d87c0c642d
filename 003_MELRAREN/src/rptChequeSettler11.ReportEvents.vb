' Fills a cheque report, either for a payroll pay cheque or for another transaction, and picks the
' mode by whether a pay cheque was supplied. Callers set the write-only properties first, because
' the format handlers read the template and the transaction. ReportStart applies fields and French
' captions. The report header then builds one stub subreport, and the group headers fill the
' numbered detail rows and the cheque face. SetControlValue writes each value into the matching
' header and footer text boxes by a built name, and it queues bold footer accrual labels for
' GroupFooter2 to widen.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Memo box on the cheque face, set in Group3_Format from the template's memo and memo-label
    ''' switches.
    ''' </summary>
    Private WithEvents txtMemo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Both subreport controls receive the same stub subreport instance from ReportHeader_Format,
    ''' so the stub prints in the report header and again in the group footer.
    ''' </summary>
    Private WithEvents subStubReportHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents subStubGroupFooter As GrapeCity.ActiveReports.SectionReportModel.SubReport

    ''' <summary>
    ''' Footer text boxes holding accrual pay labels, queued by SetControlValue and widened by one
    ''' unit in GroupFooter2_Format; header accrual labels are widened at once instead.
    ''' </summary>
    Private mlstFooterAccrual As New List(Of GrapeCity.ActiveReports.SectionReportModel.TextBox)

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Required before the report runs: its switches decide which parts of the stub and face show,
    ''' and it supplies both date formats and the logo.
    ''' </summary>
    Public WriteOnly Property ChequeTemplate() As clsGXChequeTemplates
        Set(ByVal value As clsGXChequeTemplates)
            mobjChequeTemplate = value
        End Set
    End Property

    ''' <summary>
    ''' Used only for non-payroll cheques; in payroll mode the number comes from the pay cheque.
    ''' </summary>
    Public WriteOnly Property ChequeNumber() As String
        Set(ByVal value As String)
            mstrChequeNumber = value
        End Set
    End Property

    Public WriteOnly Property Transaction() As clsGXTransactions
        Set(ByVal value As clsGXTransactions)
            mobjTransaction = value
        End Set
    End Property

    ''' <summary>
    ''' Setting a pay cheque switches the whole report into payroll mode through IsPayroll; leave it
    ''' unset for other transactions.
    ''' </summary>
    Public WriteOnly Property PayCheque() As clsGXPayCheques
        Set(ByVal value As clsGXPayCheques)
            mobjPayCheque = value
        End Set
    End Property

    ''' <summary>
    ''' Enumerated as clsLinqChequeLinePayroll items by ProcessPayroll or as clsLinqChequeLine items
    ''' by ProcessOther, so the item type must match the mode.
    ''' </summary>
    Public WriteOnly Property Data() As ICollection
        Set(ByVal value As ICollection)
            mobjDetails = value
        End Set
    End Property

    Private ReadOnly Property IsPayroll() As Boolean
        Get
            Return (Not mobjPayCheque Is Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Fetches the employee from the pay cheque on the first call and caches it. It returns Nothing
    ''' outside payroll mode, and it queries again while the cached value is still Nothing.
    ''' </summary>
    Private Function GetEmployee() As clsGXEmployees
        If (mobjEmployee Is Nothing) AndAlso (Not mobjPayCheque Is Nothing) Then
            mobjEmployee = mobjPayCheque.GetEmployee()
        End If
        Return (mobjEmployee)
    End Function

    ''' <summary>
    ''' Runs before any section formats, so the captions replaced by FillFrenchCaptions are in place
    ''' for every header and footer.
    ''' </summary>
    Private Sub ChequeSettler11Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetFields()
        FillFrenchCaptions()
    End Sub

    ''' <summary>
    ''' Builds the stub's strings (company, payee, dates, cheque number) and hands them to a stub
    ''' subreport chosen by mode.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Dim lobjBusinessInfo As clsGXBusinessInformation = mgrGXBusinessInformation.Settings()
        Dim lobjPayroll As clsGXPreferences = mgrGXPreferences.Settings()

        Dim strCompanyName As String
        Dim strPayeeName As String
        Dim strTransactionDate As String
        Dim strChequeNumber As String
        Dim strPayPeriodEndDate As String
        Dim strDateFormat As String

        If mobjChequeTemplate.ShowBusinessInformation Then
            strCompanyName = lobjBusinessInfo.CompanyName
        Else
            strCompanyName = String.Empty
        End If

        ' The stub uses the template's stub date format, while the face in Group3_Format uses its
        ' cheque date format, so the two printed dates can differ in layout.
        strDateFormat = mgrGXStatic.StChequeDateFormat(mobjChequeTemplate.ChequeStubFormat).ChequeDateFormat
        strTransactionDate = mobjTransaction.TransactionDate.ToString(strDateFormat)

        Dim strAddress As String
        ' And does not short-circuit, so the payroll setting is read even without a pay cheque.
        ' When both hold, the employee number and " - " are prefixed to the address, so they land
        ' on its first line.
        If Me.mobjPayCheque IsNot Nothing And mgrGXPayrollSettings.Settings().ShowEmployeeNumberOnCheque Then
            strAddress = mgrGXEmployees.GetByKey(mobjPayCheque.EmployeeID).EmployeeNumber & " - " & mobjTransaction.NameAndAddress
        Else
            strAddress = mobjTransaction.NameAndAddress
        End If

        Dim astrName() As String
        ' The payee name is the first non-empty CRLF-separated line, so "Name" followed by a
        ' street line yields "Name", including any employee-number prefix.
        astrName = strAddress.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        If astrName.Length > 0 Then
            strPayeeName = astrName(0)
        Else
            strPayeeName = String.Empty
        End If
        ' Appends a non-blank trimmed job title in parentheses, e.g. "Name" with title "Clerk"
        ' gives "Name (Clerk)"; only payroll mode can have an employee.
        If Not Me.GetEmployee() Is Nothing Then
            If Me.GetEmployee().JobTitle.Trim() <> String.Empty Then
                strPayeeName = strPayeeName & " (" & Me.GetEmployee().JobTitle.Trim() & ")"
            End If
        End If

        ' An empty string hides the number when the template turns it off; otherwise payroll takes
        ' the pay cheque's number and other cheques take the one set on the report.
        If mobjChequeTemplate.ShowChequeNumber Then
            If Me.IsPayroll Then
                strChequeNumber = mobjPayCheque.ChequeNumber
            Else
                strChequeNumber = mstrChequeNumber
            End If
        Else
            strChequeNumber = String.Empty
        End If

        ' The pay period end date exists only in payroll mode and uses the stub date format.
        If mobjPayCheque Is Nothing Then
            strPayPeriodEndDate = String.Empty
        Else
            strPayPeriodEndDate = mobjPayCheque.PayPeriodEndDate.ToString(strDateFormat)
        End If


        ' Non-payroll and payroll stubs are different subreport types, and only the payroll one
        ' takes the pay period end date.
        If mobjPayCheque Is Nothing Then
            Dim lobjStubSub As rptChequeStubHeaderSub = New rptChequeStubHeaderSub(mobjChequeTemplate, strCompanyName, strPayeeName, strTransactionDate, strChequeNumber)
            Me.subStubReportHeader.Report = lobjStubSub
            Me.subStubGroupFooter.Report = lobjStubSub
        Else
            Dim lobjStubSub As rptChequeStubHeaderPayrollSub = New rptChequeStubHeaderPayrollSub(mobjChequeTemplate, strCompanyName, strPayeeName, strTransactionDate, strPayPeriodEndDate, strChequeNumber)
            Me.subStubReportHeader.Report = lobjStubSub
            Me.subStubGroupFooter.Report = lobjStubSub
        End If
    End Sub

    ''' <summary>
    ''' Non-payroll detail rows are filled when GroupHeader1 formats and payroll rows when
    ''' GroupHeader2 formats, so each mode fills only its own group's controls.
    ''' </summary>
    Private Sub Group1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If Not Me.IsPayroll Then
            Call ProcessOther()
        End If
    End Sub

    Private Sub Group2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format
        If Me.IsPayroll Then
            Call ProcessPayroll()
        End If
    End Sub

    ''' <summary>
    ''' Each time this footer formats in payroll mode, every queued footer accrual label grows by
    ''' one more unit.
    ''' </summary>
    Private Sub GroupFooter2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter2.Format
        If Me.IsPayroll Then
            For Each lobjTextBox As GrapeCity.ActiveReports.SectionReportModel.TextBox In mlstFooterAccrual
                lobjTextBox.Width = lobjTextBox.Width + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the cheque face: letterhead, payee block, date boxes, logo, number, amount in figures
    ''' and words, and memo.
    ''' </summary>
    Private Sub Group3_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader3.Format
        Dim lobjPayroll As clsGXPreferences = mgrGXPreferences.Settings()
        Dim strDateFormat As String
        Dim strTransactionDate As String

        If mobjChequeTemplate.ShowBusinessInformation Then
            txtCompanyInfo.Text = mgrGXBusinessInformation.Settings().LetterHead
        Else
            txtCompanyInfo.Text = String.Empty
        End If

        txtPayeeInfo.Text = mobjTransaction.NameAndAddress

        Dim astrName() As String
        ' The single payee line shows the first non-empty address line, and only when the template
        ' asks for it.
        astrName = mobjTransaction.NameAndAddress.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        If astrName.Length > 0 And mobjChequeTemplate.ShowSinglePayeeLine Then
            txtSinglePayeeLine.Text = astrName(0)
        Else
            txtSinglePayeeLine.Text = String.Empty
        End If

        strDateFormat = mgrGXStatic.StChequeDateFormat(mobjChequeTemplate.ChequeDateFormat).ChequeDateFormat
        strTransactionDate = mobjTransaction.TransactionDate.ToString(strDateFormat)

        ' Splits the formatted date into eight one-character boxes and labels each box with the
        ' upper-cased character at the same place in the format string. Both strings need at least
        ' eight characters, or Substring throws. For a format "ddMMyyyy" the labels read D, D, M,
        ' M, Y, Y, Y, Y above the matching digits.
        txtDate1.Text = strTransactionDate.Substring(0, 1)
        txtDate2.Text = strTransactionDate.Substring(1, 1)
        txtDate3.Text = strTransactionDate.Substring(2, 1)
        txtDate4.Text = strTransactionDate.Substring(3, 1)
        txtDate5.Text = strTransactionDate.Substring(4, 1)
        txtDate6.Text = strTransactionDate.Substring(5, 1)
        txtDate7.Text = strTransactionDate.Substring(6, 1)
        txtDate8.Text = strTransactionDate.Substring(7, 1)
        txtDateLabel1.Text = UCase(strDateFormat.Substring(0, 1))
        txtDateLabel2.Text = UCase(strDateFormat.Substring(1, 1))
        txtDateLabel3.Text = UCase(strDateFormat.Substring(2, 1))
        txtDateLabel4.Text = UCase(strDateFormat.Substring(3, 1))
        txtDateLabel5.Text = UCase(strDateFormat.Substring(4, 1))
        txtDateLabel6.Text = UCase(strDateFormat.Substring(5, 1))
        txtDateLabel7.Text = UCase(strDateFormat.Substring(6, 1))
        txtDateLabel8.Text = UCase(strDateFormat.Substring(7, 1))

        If mobjChequeTemplate.ShowCompanyLogo Then
            ' Without a readable image the picture control is left as designed.
            Dim lbmpLogo As Image = utlCmn.GetImageFromByteArray(mobjChequeTemplate.CompanyLogo)
            If Not lbmpLogo Is Nothing Then
                ' Sizes the picture to the image's physical size, pixels divided by dots per inch;
                ' e.g. 300 by 150 pixels at 150 dpi gives 2 by 1 inches.
                picLogo.Size = New SizeF(lbmpLogo.Width / lbmpLogo.HorizontalResolution, lbmpLogo.Height / lbmpLogo.VerticalResolution)
                picLogo.Image = lbmpLogo
            End If
        End If

        If mobjChequeTemplate.ShowChequeNumber Then
            If Me.IsPayroll Then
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

        ' Asterisks pad the front of a grouped two-decimal figure, e.g. 1234.5 becomes
        ' "****1,234.50"; utlCmn.ConvertToWords builds the words line from the same amount.
        txtChequeAmount.Text = "****" & Format(mobjTransaction.Amount, "#,##0.00")
        txtChequeAmountWords.Text = utlCmn.ConvertToWords(mobjTransaction.Amount)


        If mobjChequeTemplate.ShowMemo Then
            If mobjChequeTemplate.ShowMemoLabel Then
                ' English puts the colon right after the label, while other languages get a space
                ' before it. This test reads glbCulture, whereas FillFrenchCaptions reads
                ' prxLanguage.
                If glbCulture.IsEnglish Then
                    Me.txtMemo.Text = utlMsg.GetString(-1728588735, "", "", "") & ": " & Me.mobjTransaction.Memo
                Else
                    Me.txtMemo.Text = utlMsg.GetString(-1728588735, "", "", "") & " : " & Me.mobjTransaction.Memo
                End If
            Else
                Me.txtMemo.Text = Me.mobjTransaction.Memo
            End If
        Else
            Me.txtMemo.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Writes each payroll line to row 1, 2, 3 and so on of the pay, benefit and deduction columns
    ''' in both GroupHeader2 and GroupFooter2, then pads the rest of the 18 rows.
    ''' </summary>
    Private Sub ProcessPayroll()
        Dim intCount As Integer = 1

        For Each objChequeLine As clsLinqChequeLinePayroll In Me.mobjDetails
            ' An accrued line gets a bold, widened pay-type label and a bold pay amount; its other
            ' columns keep the normal font.
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}{1}", intCount, objChequeLine.PayType, objChequeLine.IsAccruedValue, objChequeLine.IsAccruedValue)
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtHours{0}{1}", intCount, objChequeLine.Hours.ToString, , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtRate{0}{1}", intCount, objChequeLine.Rate.ToString, , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}Amt{1}", intCount, objChequeLine.PayAmount.ToString, , objChequeLine.IsAccruedValue)
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}Ytd{1}", intCount, objChequeLine.PayAmountYTD.ToString, , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}{1}", intCount, objChequeLine.Benefit, , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}Amt{1}", intCount, objChequeLine.BenAmount.ToString, , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}Ytd{1}", intCount, objChequeLine.BenAmountYTD.ToString, , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}{1}", intCount, objChequeLine.Deduction, , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}Amt{1}", intCount, objChequeLine.DedAmount.ToString, , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}Ytd{1}", intCount, objChequeLine.DedAmountYTD.ToString, , )
            intCount = intCount + 1
        Next

        ' Pads unused rows up to 18 with blank labels and "0" figures so no row keeps design-time
        ' text; rows past 18 are never padded.
        While intCount <= 18
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}{1}", intCount, "", False, False)
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtHours{0}{1}", intCount, "0", , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtRate{0}{1}", intCount, "0", , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}Amt{1}", intCount, "0")
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}Ytd{1}", intCount, "0")

            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}{1}", intCount, "", False, False)
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}Amt{1}", intCount, "0", , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}Ytd{1}", intCount, "0", , )

            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}{1}", intCount, "", False, False)
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}Amt{1}", intCount, "0", , )
            SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}Ytd{1}", intCount, "0", , )

            intCount = intCount + 1
        End While
    End Sub

    ''' <summary>
    ''' Writes one value to the numbered text box in the given header and in the given footer. The
    ''' accrual flags control bolding and widening, and any error is reported without stopping the
    ''' caller.
    ''' </summary>
    Private Sub SetControlValue(ByVal objHead As GrapeCity.ActiveReports.SectionReportModel.GroupHeader, ByVal objFoot As GrapeCity.ActiveReports.SectionReportModel.GroupFooter, ByVal strPartialControlName As String, ByVal intIndex As Integer, ByVal strValue As String _
                                    , Optional ByVal blnIsAccrualLabel As Boolean = False _
                                    , Optional ByVal blnIsAccrualAmount As Boolean = False _
                                    )
        Try
            Dim lobjReportControl As GrapeCity.ActiveReports.SectionReportModel.ARControl
            Dim strControlName As String

            Dim lobjReportTextBox As GrapeCity.ActiveReports.SectionReportModel.TextBox
            ' Header names drop the first placeholder and footer names insert "Footer". For
            ' example, "txtPay{0}Amt{1}" with index 3 gives "txtPayAmt3" and "txtPayFooterAmt3".
            strControlName = String.Format(strPartialControlName, "", intIndex)
            For Each lobjReportControl In objHead.Controls
                ' The type test is exact, so subclasses of TextBox are skipped. A name with no
                ' matching control, such as a row beyond the layout, is silently ignored.
                If lobjReportControl.GetType Is GetType(GrapeCity.ActiveReports.SectionReportModel.TextBox) Then
                    If lobjReportControl.Name = strControlName Then
                        lobjReportTextBox = lobjReportControl
                        lobjReportTextBox.Value = strValue
                        If blnIsAccrualLabel Or blnIsAccrualAmount Then
                            lobjReportTextBox.Font = lobjReportTextBox.Font.GetBold()
                            If blnIsAccrualLabel Then
                                ' Header accrual labels are widened by one unit right away, here.
                                lobjReportTextBox.Width = lobjReportTextBox.Width + 1
                            End If
                        End If
                    End If
                End If
            Next

            strControlName = String.Format(strPartialControlName, "Footer", intIndex)
            For Each lobjReportControl In objFoot.Controls

                If lobjReportControl.GetType Is GetType(GrapeCity.ActiveReports.SectionReportModel.TextBox) Then
                    If lobjReportControl.Name = strControlName Then
                        lobjReportTextBox = lobjReportControl
                        lobjReportTextBox.Value = strValue
                        If blnIsAccrualLabel Or blnIsAccrualAmount Then
                            lobjReportTextBox.Font = lobjReportTextBox.Font.GetBold()
                            If blnIsAccrualLabel Then
                                ' Footer accrual labels are not widened here but queued, so
                                ' GroupFooter2_Format widens them when the footer formats.
                                mlstFooterAccrual.Add(lobjReportTextBox)
                            End If
                        End If
                    End If
                End If
            Next

        Catch lobjException As Exception
            ' Any exception is shown to the user as a message and swallowed, so the calling loop
            ' carries on with the next control.
            utlMsg.ShowMessage(lobjException.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
        End Try
    End Sub

    ''' <summary>
    ''' Lays non-payroll lines out in two side-by-side columns. The left half of each line goes to
    ''' rows 1 to 18, and the right half goes to rows 19 to 36.
    ''' </summary>
    Private Function ProcessOther() As Boolean
        Dim intCount As Integer = 1

        For Each objChequeLine As clsLinqChequeLine In Me.mobjDetails
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtDescription{0}{1}", intCount, objChequeLine.DescriptionLeft, False, False)
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtInvoice{0}{1}", intCount, objChequeLine.InvoiceLeft, False, False)
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtAmount{0}{1}", intCount, objChequeLine.AmountLeft.ToString, , )
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtGST{0}{1}", intCount, objChequeLine.GSTLeft.ToString, , )
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtPST{0}{1}", intCount, objChequeLine.PSTLeft.ToString, , )
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtTotal{0}{1}", intCount, objChequeLine.TotalLeft.ToString, , )

            ' The right column's index is the left one plus 18, e.g. the third line fills rows 3
            ' and 21.
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtDescription{0}{1}", intCount + 18, objChequeLine.DescriptionRight, False, False)
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtInvoice{0}{1}", intCount + 18, objChequeLine.InvoiceRight, False, False)
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtAmount{0}{1}", intCount + 18, objChequeLine.AmountRight.ToString, , )
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtGST{0}{1}", intCount + 18, objChequeLine.GSTRight.ToString, , )
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtPST{0}{1}", intCount + 18, objChequeLine.PSTRight.ToString, , )
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtTotal{0}{1}", intCount + 18, objChequeLine.TotalRight.ToString, , )

            intCount = intCount + 1
        Next

        ' Pads both columns of each unused row, e.g. with 5 lines, rows 6 to 18 and 24 to 36 get
        ' blanks and zeros.
        While intCount <= 18
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtDescription{0}{1}", intCount, "", False, False)
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtInvoice{0}{1}", intCount, "", False, False)
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtAmount{0}{1}", intCount, "0")
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtGST{0}{1}", intCount, "0")
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtPST{0}{1}", intCount, "0")
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtTotal{0}{1}", intCount, "0")

            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtDescription{0}{1}", intCount + 18, "", False, False)
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtInvoice{0}{1}", intCount + 18, "", False, False)
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtAmount{0}{1}", intCount + 18, "0")
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtGST{0}{1}", intCount + 18, "0")
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtPST{0}{1}", intCount + 18, "0")
            SetControlValue(Me.GroupHeader1, Me.GroupFooter1, "txtTotal{0}{1}", intCount + 18, "0")
            intCount = intCount + 1
        End While

    End Function

    ''' <summary>
    ''' For a non-English language, replaces the design-time captions in the payroll and non-payroll
    ''' headers and footers with French text, including the reprint marker.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        If Not prxLanguage.IsEnglish() Then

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

            'FOOTER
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
            ' The reprint marker is a text box, not a label, but gets the same translation here.
            Me.txtReprint.Text = "Réimpression"

            Me.lblRate.Text = "Taux"
            Me.lblRateFooter.Text = "Taux"

        End If
    End Sub

End Class
