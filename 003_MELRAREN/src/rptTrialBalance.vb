''' <summary>
''' Renders a trial balance as an ActiveReports section report, with one detail row per account. At
''' report start, the account number is bound to a data field and hidden fields are added for
''' description, class code, balance and category. Each detail row splits the account number into a
''' base and a sub-account, and puts the balance into the debit or credit column. The debit and
''' credit totals are accumulated as rows format, and the report footer then prints them. The report
''' header loads a shared header subreport carrying the date title, and each row can carry a
''' drill-down hyperlink that includes the as-at date.
''' </summary>
Friend Class rptTrialBalance
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblAcctNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDebit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCredit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblBaseNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAndDesc As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDebitAmt As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCreditAmt As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcctNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lneDebit3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lneCredit3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtSumDebitAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSumCreditAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Set only through AsAtDate and read only when drill-down links are built, so a report run
    ''' without setting it links with the default Date value.
    ''' </summary>
    Private mdteAsAtDate As Date
    ''' <summary>
    ''' Running totals that only Detail_Format adds to. ReportStart resets them so a rerun of the
    ''' same instance starts again from zero.
    ''' </summary>
    Private mdecSumDebits As Decimal
    Private mdecSumCredits As Decimal
    ''' <summary>
    ''' Base number of the last row that displayed one, so that later rows with the same base leave
    ''' their base column blank.
    ''' </summary>
    Private mstrAcctBase As String
    ''' <summary>
    ''' Hidden detail fields created in SetDataFields. Detail_Format reads them, so they stay
    ''' Nothing until ReportStart has run.
    ''' </summary>
    Private mtxtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtClassCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private mtxtCategory As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Passed to the header subreport as its single data row. It must be set before the report
    ''' header formats.
    ''' </summary>
    Private mstrDateString As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTrialBalance))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblBaseNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAndDesc = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDebitAmt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCreditAmt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcctNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lneDebit3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lneCredit3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblAcctNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCredit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.txtSumDebitAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSumCreditAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblBaseNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAndDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDebitAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSumDebitAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSumCreditAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBaseNo, Me.lblSubAndDesc, Me.txtDebitAmt, Me.txtCreditAmt, Me.txtAcctNo})
        Me.Detail.Height = 0.17!
        Me.Detail.Name = "Detail"
        '
        'lblBaseNo
        '
        Me.lblBaseNo.Height = 0.17!
        Me.lblBaseNo.HyperLink = Nothing
        Me.lblBaseNo.Left = 0.0625!
        Me.lblBaseNo.Name = "lblBaseNo"
        Me.lblBaseNo.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.lblBaseNo.Text = "lblBaseNo"
        Me.lblBaseNo.Top = 0.0!
        Me.lblBaseNo.Width = 0.875!
        '
        'lblSubAndDesc
        '
        Me.lblSubAndDesc.Height = 0.17!
        Me.lblSubAndDesc.HyperLink = Nothing
        Me.lblSubAndDesc.Left = 0.9375!
        Me.lblSubAndDesc.Name = "lblSubAndDesc"
        Me.lblSubAndDesc.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.lblSubAndDesc.Text = "lblSubAndDesc"
        Me.lblSubAndDesc.Top = 0.0!
        Me.lblSubAndDesc.Width = 3.479499!
        '
        'txtDebitAmt
        '
        Me.txtDebitAmt.Height = 0.17!
        Me.txtDebitAmt.Left = 4.541999!
        Me.txtDebitAmt.Name = "txtDebitAmt"
        Me.txtDebitAmt.OutputFormat = resources.GetString("txtDebitAmt.OutputFormat")
        Me.txtDebitAmt.Style = "font-family: Arial; font-size: 9.75pt; text-align: right"
        Me.txtDebitAmt.Text = "txtDebitAmt"
        Me.txtDebitAmt.Top = 0.0!
        Me.txtDebitAmt.Width = 1.167!
        '
        'txtCreditAmt
        '
        Me.txtCreditAmt.Height = 0.17!
        Me.txtCreditAmt.Left = 5.833001!
        Me.txtCreditAmt.Name = "txtCreditAmt"
        Me.txtCreditAmt.OutputFormat = resources.GetString("txtCreditAmt.OutputFormat")
        Me.txtCreditAmt.Style = "font-family: Arial; font-size: 9.75pt; text-align: right"
        Me.txtCreditAmt.Text = "txtCreditAmt"
        Me.txtCreditAmt.Top = 0.0!
        Me.txtCreditAmt.Width = 1.14!
        '
        'txtAcctNo
        '
        Me.txtAcctNo.DataField = "AcctNo"
        Me.txtAcctNo.Height = 0.17!
        Me.txtAcctNo.Left = 4.4375!
        Me.txtAcctNo.Name = "txtAcctNo"
        Me.txtAcctNo.Style = "font-family: Arial; font-size: 9.75pt; text-align: right"
        Me.txtAcctNo.Text = Nothing
        Me.txtAcctNo.Top = 0.0!
        Me.txtAcctNo.Visible = False
        Me.txtAcctNo.Width = 0.0830007!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.042!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0.0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 6.969!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSumDebitAmount, Me.txtSumCreditAmount, Me.lneDebit3, Me.lneCredit3})
        Me.ReportFooter.Height = 0.3750001!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lneDebit3
        '
        Me.lneDebit3.Height = 0.0!
        Me.lneDebit3.Left = 4.542!
        Me.lneDebit3.LineWeight = 1.0!
        Me.lneDebit3.Name = "lneDebit3"
        Me.lneDebit3.Top = 0.328!
        Me.lneDebit3.Width = 1.167!
        Me.lneDebit3.X1 = 4.542!
        Me.lneDebit3.X2 = 5.709!
        Me.lneDebit3.Y1 = 0.328!
        Me.lneDebit3.Y2 = 0.328!
        '
        'lneCredit3
        '
        Me.lneCredit3.Height = 0.0!
        Me.lneCredit3.Left = 5.802!
        Me.lneCredit3.LineWeight = 1.0!
        Me.lneCredit3.Name = "lneCredit3"
        Me.lneCredit3.Top = 0.328!
        Me.lneCredit3.Width = 1.167!
        Me.lneCredit3.X1 = 5.802!
        Me.lneCredit3.X2 = 6.969!
        Me.lneCredit3.Y1 = 0.328!
        Me.lneCredit3.Y2 = 0.328!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAcctNo, Me.lblDescription, Me.lblDebit, Me.lblCredit, Me.Line1})
        Me.PageHeader.Name = "PageHeader"
        '
        'lblAcctNo
        '
        Me.lblAcctNo.Height = 0.2!
        Me.lblAcctNo.HyperLink = Nothing
        Me.lblAcctNo.Left = 0.0246063!
        Me.lblAcctNo.Name = "lblAcctNo"
        Me.lblAcctNo.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; white-space: nowrap"
        Me.lblAcctNo.Text = "Account"
        Me.lblAcctNo.Top = 0.0!
        Me.lblAcctNo.Width = 0.9128938!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.9375!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.0!
        Me.lblDescription.Width = 2.25!
        '
        'lblDebit
        '
        Me.lblDebit.Height = 0.2!
        Me.lblDebit.HyperLink = Nothing
        Me.lblDebit.Left = 5.166999!
        Me.lblDebit.Name = "lblDebit"
        Me.lblDebit.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblDebit.Text = "Debit"
        Me.lblDebit.Top = 0.0!
        Me.lblDebit.Width = 0.458!
        '
        'lblCredit
        '
        Me.lblCredit.Height = 0.2!
        Me.lblCredit.HyperLink = Nothing
        Me.lblCredit.Left = 6.416999!
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblCredit.Text = "Credit"
        Me.lblCredit.Top = 0.0!
        Me.lblCredit.Width = 0.542!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1968504!
        Me.Line1.Width = 6.955382!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 6.955382!
        Me.Line1.Y1 = 0.1968504!
        Me.Line1.Y2 = 0.1968504!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.224!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.0!
        Me.txtReportDate.Name = "txtReportDate"
        Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
        Me.txtReportDate.Text = "Date"
        Me.txtReportDate.Top = 0.19!
        Me.txtReportDate.Width = 1.0!
        '
        'rtfFooter
        '
        Me.rtfFooter.AutoReplaceFields = True
        Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfFooter.Height = 0.1800001!
        Me.rtfFooter.Left = 0.0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = -1.97906E-09!
        Me.rtfFooter.Width = 2.224!
        '
        'txtSumDebitAmount
        '
        Me.txtSumDebitAmount.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtSumDebitAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtSumDebitAmount.Height = 0.2!
        Me.txtSumDebitAmount.Left = 4.542!
        Me.txtSumDebitAmount.Name = "txtSumDebitAmount"
        Me.txtSumDebitAmount.OutputFormat = resources.GetString("txtSumDebitAmount.OutputFormat")
        Me.txtSumDebitAmount.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.txtSumDebitAmount.Text = "txtSumDebitAmount"
        Me.txtSumDebitAmount.Top = 0.083!
        Me.txtSumDebitAmount.Width = 1.167!
        '
        'txtSumCreditAmount
        '
        Me.txtSumCreditAmount.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtSumCreditAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtSumCreditAmount.Height = 0.2!
        Me.txtSumCreditAmount.Left = 5.802!
        Me.txtSumCreditAmount.Name = "txtSumCreditAmount"
        Me.txtSumCreditAmount.OutputFormat = resources.GetString("txtSumCreditAmount.OutputFormat")
        Me.txtSumCreditAmount.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.txtSumCreditAmount.Text = "txtSumCreditAmount"
        Me.txtSumCreditAmount.Top = 0.08499999!
        Me.txtSumCreditAmount.Width = 1.167!
        '
        'rptTrialBalance
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.4881944!
        Me.PageSettings.Margins.Left = 0.7638889!
        Me.PageSettings.Margins.Right = 0.7638889!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.98!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblBaseNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAndDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDebitAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSumDebitAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSumCreditAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Used only in the drill-down link text built in Detail_BeforePrint.
    ''' </summary>
    Public WriteOnly Property AsAtDate() As Date
        Set(ByVal Value As Date)
            mdteAsAtDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Shown through the header subreport's data source and not used anywhere else in this report.
    ''' </summary>
    Public WriteOnly Property AsAtDateTitle() As String
        Set(ByVal Value As String)
            mstrDateString = Value
        End Set
    End Property

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim strBase As String
        Dim strAcctNo As String
        Dim iSub As Integer

        Dim decBalance As Decimal

        'get base number
        strAcctNo = Format(Decimal.Truncate(CDec(txtAcctNo.Value) / 100), "0000")
        ' Keeps the first four characters of the zero-padded number. For example, 123456 gives
        ' 1234.56, which truncates to 1234 and yields "1234". A five-digit value such as 10005
        ' gives "1000".
        strBase = Left(strAcctNo, 1) & Mid(strAcctNo, 2, 3)
        ' mstrAcctBase starts each run as Nothing, which VB compares equal to an empty string.
        ' The first row of each run therefore shows its base number.
        If mstrAcctBase <> strBase Then
            'only print it if the base number has changed
            mstrAcctBase = strBase
            lblBaseNo.Text = strBase
        Else
            'is not the first account for this base number
            lblBaseNo.Text = String.Empty
        End If

        'get sub-acct number
        iSub = CInt(CDec(txtAcctNo.Value) Mod 100)

        ' Sub-account 00 shows the description alone. Otherwise the sub-account is padded to two
        ' digits, so 123456 shows " 56 Description".
        If iSub = 0 Then
            lblSubAndDesc.Text = CStr(mtxtDescription.Value)
        Else
            lblSubAndDesc.Text = String.Format(" {0:00} {1}", iSub, mtxtDescription.Value)
        End If

        ' Rows with class code "P" show both amount columns blank, and their balance is not added
        ' to either total.
        If CStr(mtxtClassCode.Value) = "P" Then
            txtCreditAmt.Text = String.Empty
            txtDebitAmt.Text = String.Empty

            Exit Sub
        End If

        'if balance is in debit, debit column = balance
        'if balance is in credit, credit column = balance
        decBalance = CDec(mtxtBalance.Value)

        ' Accounts whose default column is "C" keep non-negative balances in the credit column.
        ' For example, a balance of -250 moves to the debit column as 250 and adds 250 to the
        ' debit total.
        If utlReport.getDefaultColumn(CInt(txtAcctNo.Value)) = "C" Then
            'Cr
            'treat TB as if it were always credit. Therefore, just let the
            'value come out, even if it (implicitly) is in the other side
            '(debit)
            Select Case decBalance
                ' Zero counts as the normal side, so a zero balance prints 0 in that column
                ' instead of leaving both columns blank.
                Case 0, Is > 0
                    txtCreditAmt.Value = decBalance
                    txtDebitAmt.Text = String.Empty
                    mdecSumCredits += decBalance
                Case Else
                    'balance is negative
                    txtCreditAmt.Text = String.Empty
                    decBalance = Math.Abs(decBalance)
                    txtDebitAmt.Value = decBalance
                    mdecSumDebits += decBalance
            End Select
        Else
            'Db
            'treat as if it were always debit. therefore, let the value
            'come out, even if it is in the other side (credit).
            Select Case decBalance
                ' Mirror of the credit case. For example, a balance of -80 on a debit account
                ' prints 80 as a credit and adds 80 to the credit total.
                Case 0, Is > 0
                    txtCreditAmt.Text = String.Empty
                    txtDebitAmt.Value = decBalance
                    mdecSumDebits += decBalance
                Case Else
                    'balance is negative
                    txtDebitAmt.Text = String.Empty
                    decBalance = Math.Abs(decBalance)
                    txtCreditAmt.Value = decBalance
                    mdecSumCredits += decBalance
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Both totals can only stay zero when no counted row had a non-zero balance, for instance an
    ''' empty data source or only "P" rows. In that case the totals and their rules are hidden.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        'mdecSumDebits and mdecSumCredits are properly filled at this
        'point
        If mdecSumDebits = 0 And mdecSumCredits = 0 Then
            'don't show sums
            txtSumDebitAmount.Visible = False
            txtSumCreditAmount.Visible = False
            lneDebit3.Visible = False
            lneCredit3.Visible = False

            Exit Sub
        End If

        ' Visibility is set back explicitly so that a later run does not inherit the hidden state
        ' from an earlier run.
        txtSumDebitAmount.Visible = True
        txtSumCreditAmount.Visible = True
        lneDebit3.Visible = True
        lneCredit3.Visible = True

        txtSumDebitAmount.Value = mdecSumDebits
        txtSumCreditAmount.Value = mdecSumCredits
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        'make hyperlink a drilldown
        Dim strLink As String

        If utlReport.ShowDrillDowns Then

            ' The link text is "2;", then the account number text, then the as-at date converted
            ' with ToString in the current culture.
            strLink = String.Format("{0};{1};{2}", 2, txtAcctNo.Text, mdteAsAtDate.ToString)

            'put hyperlink in appropriate fields
            lblBaseNo.HyperLink = strLink
            lblSubAndDesc.HyperLink = strLink
            txtDebitAmt.HyperLink = strLink
            txtCreditAmt.HyperLink = strLink
        Else

            ' Detail controls are reused for every row, so the links are cleared explicitly to
            ' keep an earlier row's link from carrying over.
            lblBaseNo.HyperLink = String.Empty
            lblSubAndDesc.HyperLink = String.Empty
            txtCreditAmt.HyperLink = String.Empty
            txtDebitAmt.HyperLink = String.Empty
        End If
    End Sub

    Private Sub SetGuiStrings()
        ' In English the designer texts stay as they are. Otherwise the four column headings are
        ' replaced with the French labels.
        If Not prxLanguage.IsEnglish Then
            lblAcctNo.Text = "Compte"
            lblDescription.Text = "Description"
            lblDebit.Text = "Débit"
            lblCredit.Text = "Crédit"
        End If
    End Sub

    ''' <summary>
    ''' Runs before any row formats, so the hidden fields exist and the base-number and total state
    ''' are reset for each run.
    ''' </summary>
    Private Sub TrialBalanceReport_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        SetGuiStrings()
        SetDataFields()

        mdecSumDebits = 0
        mdecSumCredits = 0
        mstrAcctBase = Nothing
    End Sub

    Private Sub SetDataFields()
        ' The hidden fields are added to the Detail section at run time rather than in the
        ' designer, and Detail_Format reads them back through the m-prefixed fields.
        utlReport.SetField(txtAcctNo, clsGXAccountBalance.enmCols.AccountNumber, "")

        mtxtDescription = utlReport.CreateHiddenField(Detail, clsGXAccountBalance.enmCols.Description, "")
        mtxtClassCode = utlReport.CreateHiddenField(Detail, clsGXAccountBalance.enmCols.ClassCode, "")
        mtxtBalance = utlReport.CreateHiddenField(Detail, clsGXAccountBalance.enmCols.Balance, "")
        mtxtCategory = utlReport.CreateHiddenField(Detail, clsGXAccountBalance.enmCols.AccountCategory, "")
    End Sub

    ''' <summary>
    ''' MemberwiseClone is a shallow copy, so the clone shares the same section and control objects
    ''' as this instance.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return CType(Me.MemberwiseClone, rptTrialBalance)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(ByVal Value As Object)
            DataSource = Value
        End Set
    End Property

    ''' <summary>
    ''' A new header subreport is built each time the header formats. Its width is copied from this
    ''' report, and its single data row is the date title string.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        'assign the sub report "pointer" to the correct report
        'and give data fields to it
        Dim rpt As New rptCommonHeaderSubReport

        rpt.ReportName = utlMsg.GetString(-482303960, "", "", "")

        'make certain the width of the sub report fits the width of
        'this report
        rpt.PrintWidth = Me.PrintWidth

        'add date
        rpt.agxDataSource = New clsLinqStringList() {New clsLinqStringList(mstrDateString)}
        Me.subHeader.Report = rpt
    End Sub

    ''' <summary>
    ''' A second ReportStart handler that sets up the page footer controls using this report's print
    ''' width.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, Me.PrintWidth)
    End Sub
End Class
