' Shared helpers that build report text and set up ActiveReports section-report controls: header
' strings for dates, date ranges and accounts, the page footer, field output formats and
' subtotals, and PDF export to a temp file that is then opened. Label words come from utlMsg by
' numeric id and account numbers are formatted by mgrGXAccounts, so wording and number layout are
' controlled there. The obsolete Set... methods pass an enum member's name to the matching
' extension methods in modActiveReportsExtensions. Print-date and footer output read the
' preferences each time they are called.
Imports AR = GrapeCity.ActiveReports.SectionReportModel

Friend Class utlReport

  ''' <summary>
  ''' Process-wide flag with a default of True; the class only stores it through ShowDrillDowns and
  ''' reads nothing else from it.
  ''' </summary>
  Private Shared mblnShowDrillDowns As Boolean = True

  Public Shared ReadOnly Property ReportDate As String
    Get
      ' Preference is read on every access, so toggling it takes effect for the next report
      ' without a restart.
      If mgrGXPreferences.Settings().ShowPrintDateOnReports Then
        Dim dteNow As Date = Date.Now
        ' Uses the long time form, which differs from the short time form SetReportFooter writes
        ' into its date box.
        Return dteNow.ToShortDateString() & " " & dteNow.ToLongTimeString()
      Else
        Return String.Empty
      End If
    End Get
  End Property

  Public Shared Property ShowDrillDowns As Boolean
    Get
      Return mblnShowDrillDowns
    End Get
    Set(value As Boolean)
      mblnShowDrillDowns = value
    End Set
  End Property

  Public Shared Function GetReportZoom() As Single
    ' Zoom is not kept here; both accessors pass straight through to prxFinance.ReportZoom.
    Return prxFinance.ReportZoom
  End Function

  Public Shared Sub SetReportZoom(ByVal sngZoom As Single)
    prxFinance.ReportZoom = sngZoom
  End Sub

  Public Shared Function DateString(ByVal dte As Date) As String
    ' Format string comes from glbCulture, so every header date built by this class follows the
    ' same culture setting.
    Return dte.ToString(glbCulture.GetReportHeaderDateFormat())
  End Function

  Public Shared Function DateRange(ByVal obj As GARDENIA.AEDateRange) As String
    Return DateRange(obj.StartDate, obj.EndDate)
  End Function

  Public Shared Function DateRange(ByVal dteStart As Date, ByVal dteEnd As Date) As String
    ' Equality compares full Date values including time, so 1 Jan 00:00 and 1 Jan 12:00 print as a
    ' range of two identical-looking dates.
    If dteStart = dteEnd Then
      Return DateString(dteStart)
    Else
      Return DateString(dteStart) & " - " & DateString(dteEnd)
    End If
  End Function

  Public Shared Function DateAsAt(ByVal dte As Date) As String
    ' Label text looked up by id, followed by a space and the formatted date.
    Return utlMsg.GetString(-2119848868, "", "", "") & " " & DateString(dte)
  End Function

  Public Shared Function AccountNumber(ByVal intAccountNumber As Integer) As String
    Return utlMsg.GetString(-1141545444, "", "", "") & ": " & mgrGXAccounts.GetFormattedAccountNumber(intAccountNumber)
  End Function

  Public Shared Function AccountRange(ByVal intStart As Integer, ByVal intEnd As Integer) As String
    ' Result has the form "start word end", where the middle word is looked up by id and both ends
    ' use the shared account number format.
    Return mgrGXAccounts.GetFormattedAccountNumber(intStart) & " " & utlMsg.GetString(-1937064792, "", "", "") & " " & mgrGXAccounts.GetFormattedAccountNumber(intEnd)
  End Function

  Public Shared Function AccountRange(ByVal lstAccounts As List(Of Integer)) As String
    ' A Nothing or empty list is not an error; it yields a fixed message instead of a label with
    ' nothing after it.
    If lstAccounts IsNot Nothing AndAlso lstAccounts.Count > 0 Then
      ' Each account is run through GetFormattedAccountNumber and the results joined with ", ", so
      ' a list of two accounts gives "label: first, second".
      Return utlMsg.GetString(666775243, "", "", "") & ": " & utlCmn.Join(Of Integer)(", ", lstAccounts, AddressOf mgrGXAccounts.GetFormattedAccountNumber)
    Else
      Return utlMsg.GetString(-1213393744, "", "", "")
    End If
  End Function

  ''' <summary>
  ''' Maps numeric report ids to genmReport members; ids 7, 15, 25, 26, 28 to 30, 43, 48, anything
  ''' below 1 and anything above 50 have no mapping and return Nothing, so callers must check
  ''' HasValue.
  ''' </summary>
  Public Shared Function GetNewReportFromOldID(ByVal intOldReportID As Integer) As mgrGXStatic.genmReport?
    Select Case intOldReportID
      Case 1
        Return mgrGXStatic.genmReport.HeaderFinancial
      Case 2
        Return mgrGXStatic.genmReport.IncomeExpense
      Case 3
        Return mgrGXStatic.genmReport.BalanceSheet
      Case 4
        Return mgrGXStatic.genmReport.TrialBalance
      Case 5
        Return mgrGXStatic.genmReport.NetWorth
      Case 6
        Return mgrGXStatic.genmReport.CashFlow
      Case 8
        Return mgrGXStatic.genmReport.CoverPage
      Case 9
        Return mgrGXStatic.genmReport.Loan
      Case 10
        Return mgrGXStatic.genmReport.HeaderTransactionAccountInformation
      Case 11
        Return mgrGXStatic.genmReport.Transactions
      Case 12
        Return mgrGXStatic.genmReport.GeneralLedgerAccountSummary
      Case 13
        Return mgrGXStatic.genmReport.ChartofAccounts
      Case 14
        Return mgrGXStatic.genmReport.AccountReferences
      Case 16
        Return mgrGXStatic.genmReport.HeaderTaxInformation
      Case 17
        Return mgrGXStatic.genmReport.GSTReport
      Case 18
        Return mgrGXStatic.genmReport.PSTReport
      Case 19
        Return mgrGXStatic.genmReport.AgriStabilityT1163
      Case 20
        Return mgrGXStatic.genmReport.T2042
      Case 21
        Return mgrGXStatic.genmReport.CCASchedule
      Case 22
        Return mgrGXStatic.genmReport.CapitalAssetSchedule
      Case 23
        Return mgrGXStatic.genmReport.HeaderReceivablesandPayables
      Case 24
        Return mgrGXStatic.genmReport.Receivables
      Case 27
        Return mgrGXStatic.genmReport.Payables
      Case 31
        Return mgrGXStatic.genmReport.CashReconciliation
      Case 32
        Return mgrGXStatic.genmReport.HeaderInventory
      Case 33
        Return mgrGXStatic.genmReport.Inventory
      Case 34
        Return mgrGXStatic.genmReport.AdvancedInventoryDetail
      Case 35
        Return mgrGXStatic.genmReport.HeaderBanking
      Case 36
        Return mgrGXStatic.genmReport.Bank
      Case 37
        Return mgrGXStatic.genmReport.BankRecHistory
      Case 38
        Return mgrGXStatic.genmReport.HeaderPayroll
      Case 39
        Return mgrGXStatic.genmReport.PayrollSetupDetails
      Case 40
        Return mgrGXStatic.genmReport.EmployeeListing
      Case 41
        Return mgrGXStatic.genmReport.EmployeeEarningsDeductions
      Case 42
        Return mgrGXStatic.genmReport.EmployeeYearToDate
      Case 44
        Return mgrGXStatic.genmReport.Remittance
      Case 45
        Return mgrGXStatic.genmReport.T4
      Case 46
        Return mgrGXStatic.genmReport.RL1
      Case 47
        Return mgrGXStatic.genmReport.HeaderContacts
      Case 49
        Return mgrGXStatic.genmReport.ContactsLabels
      Case 50
        Return mgrGXStatic.genmReport.HeaderRecentReports
      Case Else
        Return Nothing
    End Select
  End Function

  Public Shared Function GetTransactionTypeText(ByVal strTransactionType As String, Optional ByVal blnUnknownIsBlank As Boolean = False) As String
    ' Codes are single letters matched exactly; anything else falls to the Else branch.
    Select Case strTransactionType
      Case "O"
        Return utlMsg.GetString(-194165325, "", "", "")
      Case "W"
        Return utlMsg.GetString(-86137322, "", "", "")
      Case "D"
        Return utlMsg.GetString(957587309, "", "", "")
      Case "I"
        Return utlMsg.GetString(-830411365, "", "", "")
      Case "B"
        Return utlMsg.GetString(1498565503, "", "", "")
      Case "P"
        Return utlMsg.GetString(-878340857, "", "", "")
      Case "R"
        Return utlMsg.GetString(-991081166, "", "", "")
      Case "G"
        Return utlMsg.GetString(1901695724, "", "", "")
      Case "E"
        Return utlMsg.GetString(1161975686, "", "", "")
      Case Else
        ' Unmatched codes come back unchanged by default, or as an empty string when
        ' blnUnknownIsBlank is True, so "X" gives "X" or "".
        Return If(blnUnknownIsBlank, String.Empty, strTransactionType)
    End Select
  End Function

  ''' <summary>
  ''' strFileName goes in as the seed for the temp name and comes back as the full path actually
  ''' written.
  ''' </summary>
  Public Shared Function ExportReportToTempPDFAndOpen(ByVal doc As GrapeCity.ActiveReports.Document.SectionDocument, ByRef strFileName As String) As Boolean
    Dim pdfExport As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
    Dim strTempFile As String = utlLocal.GetUniqueTempFileNameFromSeed(strFileName, ".pdf")
    ' Export failures are not caught here and reach the caller; only the open step below is
    ' guarded.
    pdfExport.Export(doc, strTempFile)
    ' Assigned before the open attempt so the caller gets the written path even when opening fails
    ' and False is returned.
    strFileName = strTempFile
    Try
      utlCmn.ShellDocument(strTempFile)
    Catch ex As Exception
      ' A failure to open is recorded through glbError and reported as False rather than thrown.
      glbError.SetError(-875988668, "", "", "")
      Return False
    End Try
    Return True
  End Function

  Public Shared Function ExportPDFToFileAndOpen(ByVal byt As Byte()) As Boolean
    ' Same flow as ExportReportToTempPDFAndOpen for bytes already rendered as PDF, but the temp
    ' path is not handed back to the caller.
    Dim strTempFile As String = utlLocal.GetUniqueTempPDF()
    System.IO.File.WriteAllBytes(strTempFile, byt)
    Try
      utlCmn.ShellDocument(strTempFile)
    Catch ex As Exception
      glbError.SetError(-875988668, "", "", "")
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Lays out a footer band with page info at the left, the print date at the right and optional
  ''' rich text between them, all sized from sngPrintWidth.
  ''' </summary>
  Public Shared Sub SetReportFooter(ByVal ctlPage As AR.ReportInfo, ByVal ctlDate As AR.TextBox, ByVal ctlFooter As AR.RichTextBox, ByVal sngPrintWidth As Single)
    Dim fntFooter As New Font("Arial", 8.0F, FontStyle.Regular)
    If mgrGXPreferences.Settings().ShowPrintDateOnReports Then
      ctlDate.Text = Date.Now.ToShortDateString() & " " & Date.Now.ToShortTimeString()
    Else
      ctlDate.Text = String.Empty
    End If
    ' Both side fields are 3 wide; with a print width of 7.5 the date box starts at 4.5 so its
    ' right edge meets the print edge.
    Dim sngFieldWidth As Single = 3.0F
    ' Page info format is a looked-up string, so how page numbers read is set in the message
    ' table.
    ctlPage.FormatString = utlMsg.GetString(-1803261056, "", "", "")
    ctlPage.Font = fntFooter
    ctlPage.Location = New PointF(0.0F, 0.19F)
    ctlPage.Size = New SizeF(sngFieldWidth, 0.188F)
    ctlDate.Font = fntFooter
    ctlDate.Location = New PointF(sngPrintWidth - sngFieldWidth, 0.19F)
    ctlDate.Size = New SizeF(sngFieldWidth, 0.188F)
    ' ctlFooter may be Nothing, in which case only the page and date fields are set.
    If ctlFooter IsNot Nothing Then
      ctlFooter.Location = New PointF(1.0F, 0.0F)
      ' Starts at 1 and is 2 narrower than the print width, leaving 1 on each side; a 7.5 width
      ' gives a box from 1 to 6.5.
      ctlFooter.Size = New SizeF(sngPrintWidth - 2.0F, 0.1F)
      ctlFooter.RTF = mgrGXPreferences.Settings().ReportFooter
    End If
  End Sub

  Public Shared Function CreateReportInfoField(ByVal section As AR.Section, ByVal strFormatString As String) As AR.ReportInfo
    ' Hidden control added to the section so its formatted page or report info is available to the
    ' caller through the returned control.
    Dim ctlInfo As New AR.ReportInfo With {.Visible = False, .FormatString = strFormatString}
    section.Controls.Add(ctlInfo)
    Return ctlInfo
  End Function

  ''' <summary>
  ''' Each obsolete wrapper turns the enum into its member name with ToString, passing Nothing when
  ''' the enum is Nothing, and delegates to the extension method of the same name.
  ''' </summary>
  <Obsolete("Use CreateHiddenField() extension method on Section")>
  Public Shared Function CreateHiddenField(ByVal section As AR.Section, ByVal enm As [Enum], Optional ByVal strFormat As String = "") As AR.TextBox
    Return Reports.modActiveReportsExtensions.CreateHiddenField(section, enm?.ToString(), strFormat)
  End Function

  <Obsolete("Use SetField() extension method on ARControl")>
  Public Shared Sub SetField(ByVal ctl As AR.ARControl, ByVal enm As [Enum], Optional ByVal strFormat As String = "")
    Reports.modActiveReportsExtensions.SetField(ctl, enm?.ToString(), strFormat)
  End Sub

  Public Shared Sub FormatField(ByVal ctl As AR.ARControl, Optional ByVal strFormat As String = "")
    ' Only TextBox controls take an output format, and only when strFormat is non-empty; any other
    ' control or an empty format leaves the control unchanged.
    If TypeOf ctl Is AR.TextBox And strFormat.Length > 0 Then
      CType(ctl, AR.TextBox).OutputFormat = strFormat
    End If
  End Sub

  <Obsolete("Use SetGroupHeader() extension method on GroupHeader")>
  Public Shared Sub SetGroupHeader(ByVal header As AR.GroupHeader, ByVal enm As [Enum])
    Reports.modActiveReportsExtensions.SetGroupHeader(header, enm?.ToString())
  End Sub

  <Obsolete("Use SetFieldCurrency() extension method on TextBox")>
  Public Shared Sub SetFieldCurrency(ByVal txt As AR.TextBox, ByVal enm As [Enum], Optional ByVal blnKeepWholeZero As Boolean = True, Optional ByVal blnZeroIsBlank As Boolean = True)
    Reports.modActiveReportsExtensions.SetFieldCurrency(txt, enm?.ToString(), blnKeepWholeZero, blnZeroIsBlank)
  End Sub

  <Obsolete("Use SetFieldInvoiceUnitPrice() extension method on TextBox")>
  Public Shared Sub SetFieldInvoiceUnitPrice(ByVal txt As AR.TextBox, ByVal enm As [Enum])
    Reports.modActiveReportsExtensions.SetFieldInvoiceUnitPrice(txt, enm?.ToString())
  End Sub

  <Obsolete("Use SetFieldCurrencyWithDollar() extension method on TextBox")>
  Public Shared Sub SetFieldCurrencyWithDollar(ByVal txt As AR.TextBox, ByVal enm As [Enum], Optional ByVal blnKeepWholeZero As Boolean = True, Optional ByVal blnZeroIsBlank As Boolean = True)
    Reports.modActiveReportsExtensions.SetFieldCurrencyWithDollar(txt, enm?.ToString(), blnKeepWholeZero, blnZeroIsBlank)
  End Sub

  Public Shared Sub FormatFieldCurrency(ByVal txt As AR.TextBox, Optional ByVal blnKeepWholeZero As Boolean = True, Optional ByVal blnZeroIsBlank As Boolean = True)
    ' Formats have positive;negative;zero sections, so negatives print in parentheses, -1234.5 as
    ' (1,234.50); the third section "#" makes zero print blank.
    If blnZeroIsBlank Then
      ' A 0 in the units place keeps the leading zero, so 0.5 prints as 0.50 here and as .50 in
      ' the other branch.
      If blnKeepWholeZero Then
        FormatField(txt, "##,###,##0.00;(##,###,##0.00);#")
      Else
        FormatField(txt, "##,###,###.00;(##,###,###.00);#")
      End If
    Else
      If blnKeepWholeZero Then
        FormatField(txt, "##,###,##0.00;(##,###,##0.00)")
      Else
        FormatField(txt, "##,###,###.00;(##,###,###.00)")
      End If
    End If
  End Sub

  <Obsolete("Use SetFieldQuantityFlexDecimal() extension method on TextBox")>
  Public Shared Sub SetFieldQuantityFlexDecimal(ByVal txt As AR.TextBox, ByVal enm As [Enum], Optional ByVal blnKeepWholeZero As Boolean = False)
    Reports.modActiveReportsExtensions.SetFieldQuantityFlexDecimal(txt, enm?.ToString(), blnKeepWholeZero)
  End Sub

  <Obsolete("Use SetFieldQuantity() extension method on TextBox")>
  Public Shared Sub SetFieldQuantity(ByVal txt As AR.TextBox, ByVal enm As [Enum], Optional ByVal blnKeepWholeZero As Boolean = False)
    Reports.modActiveReportsExtensions.SetFieldQuantity(txt, enm?.ToString(), blnKeepWholeZero)
  End Sub

  <Obsolete("Use SetFieldPercent() extension method on TextBox")>
  Public Shared Sub SetFieldPercent(ByVal txt As AR.TextBox, ByVal enm As [Enum], Optional ByVal intDecimals As Integer = 3)
    Reports.modActiveReportsExtensions.SetFieldPercent(txt, enm?.ToString(), intDecimals)
  End Sub

  Public Shared Sub FormatFieldPercent(ByVal txt As AR.TextBox, Optional ByVal intDecimals As Integer = 3)
    ' intDecimals fills the decimal places from a ten-character string, so it must be 0 to 10; 3
    ' gives "##0.000;(##0.000)". No percent sign is used, so the value is shown as stored, without
    ' scaling by 100.
    Dim strFormat As String = "##0.<DEC>;(##0.<DEC>)".Replace("<DEC>", "0000000000".Substring(0, intDecimals))
    FormatField(txt, strFormat)
  End Sub

  <Obsolete("Use SetFieldAuditNumber() extension method on TextBox")>
  Public Shared Sub SetFieldAuditNumber(ByVal txt As AR.TextBox, ByVal enm As [Enum])
    Reports.modActiveReportsExtensions.SetFieldAuditNumber(txt, enm?.ToString())
  End Sub

  <Obsolete("Use SetFieldAccountNumber() extension method on TextBox")>
  Public Shared Sub SetFieldAccountNumber(ByVal txt As AR.TextBox, ByVal enm As [Enum])
    Reports.modActiveReportsExtensions.SetFieldAccountNumber(txt, enm?.ToString())
  End Sub

  <Obsolete("Use SetFieldDate() extension method on TextBox")>
  Public Shared Sub SetFieldDate(ByVal txt As AR.TextBox, ByVal enm As [Enum])
    Reports.modActiveReportsExtensions.SetFieldDate(txt, enm?.ToString())
  End Sub

  Public Shared Sub SetSummarySubTotal(ByVal txt As AR.TextBox, ByVal header As AR.Section, ByVal blnRunningTotal As Boolean)
    ' Sums the field per group, keyed by the header's Name, so the header must be named before
    ' this is called.
    txt.SummaryType = AR.SummaryType.SubTotal
    txt.SummaryGroup = header.Name
    ' With blnRunningTotal the field shows an accumulating total within the group; otherwise it
    ' shows only the group total.
    If blnRunningTotal Then
      txt.SummaryRunning = AR.SummaryRunning.Group
    Else
      txt.SummaryRunning = AR.SummaryRunning.None
    End If
  End Sub

  Public Shared Function getDefaultColumn(ByVal iAcctNo As Integer) As String
    ' Divides by 100000 and drops the fraction, so 150000 gives 1 and "D", 250000 to 499999 give 2
    ' to 4 and "C", and 500000 gives 5 and "D"; values below 100000 give 0 and "D".
    Select Case CInt(Decimal.Truncate(CDec(iAcctNo / 100000)))
      Case 1
        Return "D"
      Case 2 To 4
        Return "C"
      Case Else
        Return "D"
    End Select
  End Function

  ''' <summary>
  ''' the formats that can be opened when a report is opened in the grid
  ''' </summary>
  Public Enum genmReportType As Integer
    ''' <summary>
    ''' Values are explicit and 18 is unassigned, so adding or reordering members does not change
    ''' existing numbers.
    ''' </summary>
    intPayrollEarningsDeductions = 1
    intTransactions = 2
    intPayrollWCBRemit = 3
    intChartOfAccounts = 4
    intPurchases = 5
    intSales = 6
    intLoan = 7
    intAdvancedInventory = 8
    intCashReconcilliation = 9
    intInventory = 10
    intBank = 11
    intRetainedEarnings = 12
    intCCASchedule = 13
    intCapitalAsset = 14
    intCashFlow = 15
    intCashFlowQuarter = 16
    intCashFlow5Year = 17
    intInventorySummary = 19
    intPayrollTax = 20
    intLoanSummary = 21
    intPayrollROE = 22 ' Payroll ROE
    intCAISDrillDown = 23
    intCAISDrillDownRecPay = 24
    intBudgetMonthly = 25 ' Budget Monthly
    intGSTAudit = 26 ' GST Audit
  End Enum

End Class
