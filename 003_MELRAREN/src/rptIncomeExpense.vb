' Produces an income-and-expense statement as an ActiveReports section report. Callers set the
' write-only properties (accounting basis, detail mode, date range, header text and adjustment
' amounts) before running it, because ReportStart binds the data columns from them. As detail rows
' format, each row's first-column amount is added to an income or an expense total, chosen by
' account category, and each group footer shows the total for the category just printed. The
' report footer then shows the net figures and only the nonzero adjustment lines, stacking them
' down one label height per row, and computes the final net. Each eligible detail row also gets a
' drill-down hyperlink string.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports MELRAREN.Reports

Friend Class rptIncomeExpense
	Inherits GrapeCity.ActiveReports.SectionReport
	Implements IAEActiveReport

#Region "Members"
    ''' <summary>
    ''' SetDataFields reads this when the report starts, to bind CashBalance or Balance, and
    ''' Detail_BeforePrint reads it for the first drill-down token (4 for cash, 3 otherwise). It
    ''' must be set before running.
    ''' </summary>
    Private mblnIsCashAccounting As Boolean
    ''' <summary>
    ''' Only affects "H" and "P" rows in Detail_Format: when true, their first-column amount is
    ''' zeroed as well as the second.
    ''' </summary>
    Private mblnIsDetail As Boolean
    Private mstrEnterpriseNames As String
    ''' <summary>
    ''' Caller-supplied adjustment amounts. In ReportFooter_Format each nonzero one gets its own
    ''' stacked line, and all of them feed the final net.
    ''' </summary>
    Private mdecDepExp10_1 As Decimal
    Private mdecDepreciationExp As Decimal
    Private mdecCapitalGainInc As Decimal
    Private mdecCapitalLossExp As Decimal
    Private mdecInventoryAdj As Decimal
    Private mdecOptCurInvAdj As Decimal
    Private mdecOptPrvInvAdj As Decimal
    Private mdecMandCurInvAdj As Decimal
    Private mdecMandPrvInvAdj As Decimal
    ''' <summary>
    ''' Written into the drill-down string with Date.ToString(), so the text follows the current
    ''' culture's date format.
    ''' </summary>
    Private mdtmMinDate As Date
    Private mdtmMaxDate As Date
    ''' <summary>
    ''' Category of the most recently formatted detail row. GroupFooter4_Format chooses the income
    ''' or expense total from this, not from the hidden field.
    ''' </summary>
    Private mintLastCategory As Integer
    ''' <summary>
    ''' Assigned only when at least one adjustment is nonzero. On a fresh instance it otherwise
    ''' stays zero, which hides the before-adjustment label.
    ''' </summary>
    Private mdecNetBeforeAdj As Decimal
    Private mdecNetAfterDep As Decimal
    ''' <summary>
    ''' Running totals. They are zeroed when the report header formats and added to by every detail
    ''' row.
    ''' </summary>
    Private mdecTotalIncome As Decimal
    Private mdecTotalExpense As Decimal
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Hidden Detail field bound to ClassCode in SetDataFields. Its codes "S", "T", "H" and "P"
    ''' drive indentation, column choice and drill-down eligibility.
    ''' </summary>
    Private mtxtClassCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    ''' <summary>
    ''' Hidden GroupHeader2 field bound to AccountCategory. Category 4 is treated as income and
    ''' every other value as expense.
    ''' </summary>
    Private mtxtAccountCategory As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Becomes the second row of the header subreport's data source; the date string is the first.
    ''' </summary>
    Private mstrAccountingMethod As String
    ' modifications for aex-309
    Private mstrDateString As String

    Public WriteOnly Property DateString As String
        Set(value As String)
            mstrDateString = value
        End Set
    End Property

    Public WriteOnly Property AccountingMethod() As String
        Set(ByVal Value As String)
            mstrAccountingMethod = Value
        End Set
    End Property
    Public WriteOnly Property IsCashAccounting() As Boolean
        Set(ByVal Value As Boolean)
            mblnIsCashAccounting = Value
        End Set
    End Property
    Public WriteOnly Property IsDetail() As Boolean
        Set(ByVal Value As Boolean)
            mblnIsDetail = Value
        End Set
    End Property
    Public WriteOnly Property EnterpriseNames() As String
        Set(ByVal Value As String)
            If Value = String.Empty Then
                mstrEnterpriseNames = String.Empty
            Else
                ' A non-empty value gets a localized prefix. An empty value stays empty, so the
                ' header's third row prints blank.
                mstrEnterpriseNames = utlMsg.GetString(-1220634250) & Value ' SUMMARY ONLY - INCLUDES:
            End If
        End Set
    End Property
    Public WriteOnly Property CapitalGainIncome() As Decimal
        Set(ByVal Value As Decimal)
            mdecCapitalGainInc = Value
        End Set
    End Property
    Public WriteOnly Property CapitalLossExpense() As Decimal
        Set(ByVal Value As Decimal)
            mdecCapitalLossExp = Value
        End Set
    End Property
    Public WriteOnly Property InventoryAdjustment() As Decimal
        Set(ByVal value As Decimal)
            mdecInventoryAdj = value
        End Set
    End Property
    Public WriteOnly Property OptCurInvAdj() As Decimal
        Set(ByVal value As Decimal)
            mdecOptCurInvAdj = value
        End Set
    End Property
    Public WriteOnly Property OptPrvInvAdj() As Decimal
        Set(ByVal value As Decimal)
            mdecOptPrvInvAdj = value
        End Set
    End Property
    Public WriteOnly Property MandCurInvAdj() As Decimal
        Set(ByVal value As Decimal)
            mdecMandCurInvAdj = value
        End Set
    End Property
    Public WriteOnly Property MandPrvInvAdj() As Decimal
        Set(ByVal value As Decimal)
            mdecMandPrvInvAdj = value
        End Set
    End Property

    Public WriteOnly Property MinDate() As Date
        Set(ByVal Value As Date)
            mdtmMinDate = Value
        End Set
    End Property
    Public WriteOnly Property MaxDate() As Date
        Set(ByVal Value As Date)
            mdtmMaxDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Writes straight into the label. ReportFooter_Format later moves that label two rows below
    ''' the double underline.
    ''' </summary>
    Public WriteOnly Property WarningMessage() As String
        Set(ByVal Value As String)
            lblWarningMsg1.Value = Value
        End Set
    End Property
    ''' <summary>
    ''' Readable as well as writable. It is subtracted in both the after-depreciation net and the
    ''' final net.
    ''' </summary>
    Public Property DepreciationExp() As Decimal
        Get
            DepreciationExp = mdecDepreciationExp
        End Get
        Set(ByVal Value As Decimal)
            mdecDepreciationExp = Value
        End Set
    End Property
    Public Property DepExp10_1() As Decimal
        Get
            DepExp10_1 = mdecDepExp10_1
        End Get
        Set(ByVal Value As Decimal)
            mdecDepExp10_1 = Value
        End Set
    End Property

#End Region

#Region "Events"
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblQuantityTitle.Text = utlMsg.GetString(-370140175) ' Heads
    End Sub
    ''' <summary>
    ''' Handles the same ReportHeader.Format event as ReportHeader_Format, so both run. Zeroing here
    ''' means a rerun of the same instance does not carry totals over.
    ''' </summary>
    Private Sub ReportHeader2_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        'reset accumulators at the beginning of the first group
        mdecTotalIncome = 0.0#
        mdecTotalExpense = 0.0#
    End Sub
    ''' <summary>
    ''' GroupHeader2 is grouped on AccountCategory by SetDataFields, so this sees one category per
    ''' group.
    ''' </summary>
    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader2.Format
        If CInt(mtxtAccountCategory.Value) = 4 Then ' income category
            lblGroupTitle.Text = utlMsg.GetString(1789831368) '  Revenus
        Else
            lblGroupTitle.Text = utlMsg.GetString(1092742960) '  DEPENSES
        End If
    End Sub

    ''' <summary>
    ''' Runs once per data row and adjusts the row's display before it prints. The amount added to
    ''' the totals is read only after the class-code switch may have zeroed it.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        ' Subtotal rows are indented by four spaces to set them apart from ordinary accounts.
        If mtxtClassCode.AsString = "S" Then ' subtotal
            txtDescription.Text = "    " & CStr(txtDescription.Value)
        End If

        ' Both columns are bound to the same balance. Ordinary rows keep column one and clear
        ' column two. "T" rows do the reverse and show the total line. "H" and "P" rows clear
        ' column two and also clear column one when in detail mode, so they print no amount there.
        Select Case mtxtClassCode.AsString
            Case "T" ' total loss
                'this is a statutory record but must be handled as a subtotal
                txtCol1.Value = 0
                lneCol1Total.Visible = True
            Case "H", "P" ' section and page headers
                If mblnIsDetail Then
                    txtCol1.Value = 0
                End If
                txtCol2.Value = 0
                lneCol1Total.Visible = False
            Case Else
                txtCol2.Value = 0
                lneCol1Total.Visible = False
        End Select

        ' A nonzero quantity shows the quantity box and narrows the description from 3.75 to 2.784
        ' inches, so the two do not overlap.
        If CDbl(txtQuantity.Value) <> 0.0# Then
            txtQuantity.Visible = True
            txtDescription.Width = 2.784F

        Else
            txtQuantity.Visible = False
            txtDescription.Width = 3.75F
        End If

        ' Because column one may already be zeroed, "T" rows and detailed "H"/"P" rows add
        ' nothing. An ordinary income row with balance 150 adds 150 to mdecTotalIncome, while a
        ' "T" row of 150 adds 0.
        If CInt(mtxtAccountCategory.Value) = 4 Then ' income category
            mdecTotalIncome += CDec(txtCol1.Value)
        Else
            mdecTotalExpense += CDec(txtCol1.Value)
        End If
        ' Recorded for GroupFooter4_Format, which formats after the last row of the category.
        mintLastCategory = CInt(mtxtAccountCategory.Value)

    End Sub

    ''' <summary>
    ''' Shows the income total when the last detail row was category 4, otherwise the expense total.
    ''' Each total only ever holds its own category's rows, so it equals that group's sum. The field
    ''' is then reread from the hidden control.
    ''' </summary>
    Private Sub GroupFooter4_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter4.Format
        If mintLastCategory = 4 Then ' income category
            lblGroupFooter.Text = utlMsg.GetString(862669912) '  TOTAL DES REVENUS
            txtGroupTotal.Value = mdecTotalIncome
        Else
            lblGroupFooter.Text = utlMsg.GetString(481752783) '  TOTAL DES DÉPENSES
            txtGroupTotal.Value = mdecTotalExpense
        End If
        mintLastCategory = CInt(mtxtAccountCategory.Value)
    End Sub
    ''' <summary>
    ''' Registers the extra "categoryID" field before any data is read.
    ''' </summary>
    Private Sub IncomeExpenseReport_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("categoryID")
    End Sub
    ''' <summary>
    ''' Fills the totals and lays out the footer block. Starting at lblEmpty's top, each shown line
    ''' advances one label height and takes the label and value columns of the before-adjustment
    ''' row. Hidden lines do not advance, so no gaps appear.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        'fill Income and expense totals
        Dim dblTemp As Single

        txtRpfTotalIncome.Value = mdecTotalIncome
        txtRpfTotalExpense.Value = mdecTotalExpense
        txtDepreciationExp.Value = mdecDepreciationExp
        txtDepExp10_1.Value = mdecDepExp10_1
        txtCapitalGainInc.Value = mdecCapitalGainInc
        txtCapitalLossExp.Value = mdecCapitalLossExp
        txtInventoryAdj.Value = mdecInventoryAdj
        txtOptCurInvAdj.Value = mdecOptCurInvAdj
        txtOptPrvInvAdj.Value = mdecOptPrvInvAdj
        txtMandCurInvAdj.Value = mdecMandCurInvAdj
        txtMandPrvInvAdj.Value = mdecMandPrvInvAdj

        ' no cash accounting adjustments so don't show a net (i.e., no depreciation or cash accounting records)
        If mdecDepreciationExp <> 0D Or mdecDepExp10_1 <> 0D Or mdecCapitalGainInc <> 0D Or mdecCapitalLossExp <> 0D _
            Or mdecInventoryAdj <> 0D _
            Or mdecOptCurInvAdj <> 0D _
            Or mdecOptPrvInvAdj <> 0D _
            Or mdecMandCurInvAdj <> 0D _
            Or mdecMandPrvInvAdj <> 0D Then

            ' Net before adjustments is shown only when some adjustment exists. For example,
            ' income 1000 and expense 600 give 400.
            mdecNetBeforeAdj = mdecTotalIncome - mdecTotalExpense
            txtNetBeforeAdj.Value = mdecNetBeforeAdj
            txtNetBeforeAdj.Visible = True

        Else
            'no cash adjustments so don't show a cash Balance (SOI = NetIncome)
            txtNetBeforeAdj.Visible = False
        End If

        ' A positive net gets the profit label and a negative net the loss label. Exactly zero
        ' hides the label.
        If mdecNetBeforeAdj > 0D Then
            lblNetBeforeAdjStr.Text = utlMsg.GetString(-2066269605) ' BÉNÉFICE NET AVANT CONTRÔLE DE CA
        ElseIf mdecNetBeforeAdj < 0D Then
            lblNetBeforeAdjStr.Text = utlMsg.GetString(-1692895798) ' PERTE NETTE AVANT CONTRÔLE DE CA
        Else

            lblNetBeforeAdjStr.Visible = False
        End If
        ' Row height and the two column positions come from the before-adjustment controls, so
        ' every stacked line lines up with them.
        dblTemp = lblNetBeforeAdjStr.Height
        Dim left As Single = lblNetBeforeAdjStr.Location.X
        Dim col2 As Single
        Dim top As Single = lblEmpty.Location.Y
        col2 = txtNetBeforeAdj.Location.X

        ' Each adjustment block follows the same pattern. Nonzero advances one row and places the
        ' label and value. Zero blanks and hides both without moving down.
        If mdecDepExp10_1 <> 0D Then
            lblDepExp10_1Str.Text = utlMsg.GetString(-203399760) ' Une dépense d'amortissement qui a été entièrement amortie au cours de l'exercice.
            top = top + dblTemp
            lblDepExp10_1Str.Top = top
            lblDepExp10_1Str.Left = left
            txtDepExp10_1.Top = top
            txtDepExp10_1.Left = col2

        Else
            lblDepExp10_1Str.Text = ""
            lblDepExp10_1Str.Visible = False
            txtDepExp10_1.Visible = False
        End If

        If mdecDepreciationExp <> 0D Then
            lblDepreciationExpStr.Text = utlMsg.GetString(-1453475377) ' DÉPRÉCIATION DES DÉPENSES
            top = top + dblTemp
            lblDepreciationExpStr.Top = top
            lblDepreciationExpStr.Left = left
            txtDepreciationExp.Top = top
            txtDepreciationExp.Left = col2
        Else
            lblDepreciationExpStr.Text = ""
            lblDepreciationExpStr.Visible = False
            txtDepreciationExp.Visible = False
        End If

        ' The after-depreciation net appears only when a depreciation amount and some other
        ' adjustment are both nonzero. Income 1000, expense 600 and depreciation 100 give 300.
        If (mdecDepreciationExp <> 0D Or mdecDepExp10_1 <> 0D) And (mdecCapitalGainInc <> 0D Or mdecCapitalLossExp <> 0D _
            Or mdecInventoryAdj <> 0D _
            Or mdecOptCurInvAdj <> 0D _
            Or mdecOptPrvInvAdj <> 0D _
            Or mdecMandCurInvAdj <> 0D _
            Or mdecMandPrvInvAdj <> 0D) Then

            mdecNetAfterDep = mdecTotalIncome - mdecTotalExpense - mdecDepreciationExp - mdecDepExp10_1
            txtNetAfterDep.Value = mdecNetAfterDep

            top = top + dblTemp
            lblNetAfterDepStr.Top = top
            lblNetAfterDepStr.Left = left
            txtNetAfterDep.Top = top
            txtNetAfterDep.Left = col2

        Else
            txtNetAfterDep.Value = 0
            txtNetAfterDep.Visible = False
        End If

        ' The label follows the sign of mdecNetAfterDep, and zero hides it. The value box's
        ' visibility is set separately above.
        If mdecNetAfterDep > 0D Then
            lblNetAfterDepStr.Text = utlMsg.GetString(1546787949) ' BÉNÉFICE NET AVANT LES GAINS EN CAPITAL
        ElseIf mdecNetAfterDep < 0D Then
            lblNetAfterDepStr.Text = utlMsg.GetString(1694816461) ' PERTE NETTE AVANT GAINS EN CAPITAL ET AJUSTEMENTS
        Else
            lblNetAfterDepStr.Text = ""
            lblNetAfterDepStr.Visible = False
        End If
        ' When the after-depreciation label shows, lblEmpty takes the next row as a spacer before
        ' the capital items.
        If lblNetAfterDepStr.Visible Then
            top = top + dblTemp
            lblEmpty.Top = top
            lblEmpty.Left = left
        End If
        'add capital gains and losses
        If mdecCapitalGainInc <> 0D Then
            lblCapitalGainIncStr.Text = utlMsg.GetString(159877332) '  Bénéfices nets du capital
            top = top + dblTemp
            lblCapitalGainIncStr.Top = top
            lblCapitalGainIncStr.Left = left
            txtCapitalGainInc.Top = top
            txtCapitalGainInc.Left = col2

        Else
            lblCapitalGainIncStr.Text = ""
            txtCapitalGainInc.Visible = False
            lblCapitalGainIncStr.Visible = False
        End If

        If mdecCapitalLossExp <> 0D Then
            lblCapitalLossExpStr.Text = utlMsg.GetString(1879898773) ' Pertes en capital nettes
            top = top + dblTemp
            lblCapitalLossExpStr.Top = top
            lblCapitalLossExpStr.Left = left
            txtCapitalLossExp.Top = top
            txtCapitalLossExp.Left = col2

        Else
            lblCapitalLossExpStr.Text = ""
            txtCapitalLossExp.Visible = False
            lblCapitalLossExpStr.Visible = False
        End If

        ' add inventory ajustment
        If mdecInventoryAdj <> 0D Then
            lblInventoryAdjStr.Text = utlMsg.GetString(944763185) ' "L'amortissement de l'inventaire, etc. conformément à l'avoir dans l'entreprise."
            top = top + dblTemp
            lblInventoryAdjStr.Top = top
            lblInventoryAdjStr.Left = left
            txtInventoryAdj.Top = top
            txtInventoryAdj.Left = col2

        Else

            lblInventoryAdjStr.Text = ""
            txtInventoryAdj.Visible = False
            lblInventoryAdjStr.Visible = False
        End If

        ' OptCurInvAdj
        If mdecOptCurInvAdj <> 0D Then
            lblOptCurInvAdjStr.Text = utlMsg.GetString(-1503055042) ' AUGMENTATION (DIMINUTION) DU STOCK ACTUEL FACULTATIF
            top = top + dblTemp
            lblOptCurInvAdjStr.Top = top
            lblOptCurInvAdjStr.Left = left
            txtOptCurInvAdj.Top = top
            txtOptCurInvAdj.Left = col2

        Else

            lblOptCurInvAdjStr.Text = ""
            lblOptCurInvAdjStr.Visible = False
            txtOptCurInvAdj.Visible = False
        End If

        ' OptPrvInvAdjStr
        If mdecOptPrvInvAdj <> 0D Then
            lblOptPrvInvAdjStr.Text = utlMsg.GetString(-219246260) ' Dépréciation de l'inventaire préétabli optionnel etc. en accord avec les capitaux propres de l'entreprise.
            top = top + dblTemp
            lblOptPrvInvAdjStr.Top = top
            lblOptPrvInvAdjStr.Left = left
            txtOptPrvInvAdj.Top = top
            txtOptPrvInvAdj.Left = col2
        Else

            lblOptPrvInvAdjStr.Text = ""
            txtOptPrvInvAdj.Visible = False
            lblOptPrvInvAdjStr.Visible = False
        End If

        ' MandCurInvAdj
        If mdecMandCurInvAdj <> 0D Then
            lblMandCurInvAdjStr.Text = utlMsg.GetString(-1241340239) ' "AUGMENTATION (DIMINUTION) DU STOCK ACTUEL OBLIGATOIRE"
            top = top + dblTemp
            lblMandCurInvAdjStr.Top = top
            lblMandCurInvAdjStr.Left = left
            txtMandCurInvAdj.Top = top
            txtMandCurInvAdj.Left = col2

        Else
            lblMandCurInvAdjStr.Text = ""
            txtMandCurInvAdj.Visible = False
            lblMandCurInvAdjStr.Visible = False
        End If


        ' MandPrvInvAdjStr
        If mdecMandPrvInvAdj <> 0D Then
            lblMandPrvInvAdjStr.Text = utlMsg.GetString(-2117958451) ' "Dépréciation de l'inventaire obligatoirement prépayé, etc. conformément aux capitaux propres de l'entreprise."
            top = top + dblTemp
            lblMandPrvInvAdjStr.Top = top
            lblMandPrvInvAdjStr.Left = left
            txtMandPrvInvAdj.Top = top
            txtMandPrvInvAdj.Left = col2
        Else
            lblMandPrvInvAdjStr.Text = ""
            txtMandPrvInvAdj.Visible = False
            lblMandPrvInvAdjStr.Visible = False
        End If

        ' Leaves one blank row between the last adjustment line and the final net.
        top = top + dblTemp * 2

        ' Gains, inventory adjustment and current adjustments are added, while depreciation,
        ' capital losses and previous adjustments are subtracted. For example, 1000 - 600 - 100 +
        ' 50 gain + 20 OptCurInvAdj - 30 OptPrvInvAdj = 340.
        txtNetCashIncome.Value = mdecTotalIncome - mdecTotalExpense - mdecDepreciationExp - mdecDepExp10_1 + mdecCapitalGainInc - mdecCapitalLossExp _
            + mdecInventoryAdj + mdecOptCurInvAdj - mdecOptPrvInvAdj + mdecMandCurInvAdj - mdecMandPrvInvAdj
        txtNetCashIncome.Top = top
        txtNetCashIncome.Left = col2

        lblNetCashIncome.Top = top
        lblNetCashIncome.Left = left
        ' A negative result gets the loss label, and zero or positive gets the after-check profit
        ' label.
        If CDec(txtNetCashIncome.Value) < 0 Then
            lblNetCashIncome.Text = utlMsg.GetString(1694816461) ' PERTE NETTE AVANT GAINS EN CAPITAL ET AJUSTEMENTS
        Else
            lblNetCashIncome.Text = utlMsg.GetString(-313823640) ' BÉNÉFICE NET APRES CONTRÔLE DE CA
        End If

        top = top + dblTemp
        Line3.X1 = col2
        Line3.X2 = col2 + txtNetBeforeAdj.Width
        Line3.Y1 = top + 0.02F
        Line3.Y2 = top + 0.02F
        Line4.X1 = col2
        Line4.X2 = col2 + txtNetBeforeAdj.Width
        Line4.Y1 = top + 0.05F
        Line4.Y2 = top + 0.05F

        ' Places the warning text two rows below the underline, in the label column.
        top = top + (2 * dblTemp)
        lblWarningMsg1.Top = top
        lblWarningMsg1.Left = left
    End Sub

    ''' <summary>
    ''' Builds the hyperlink text "basis;account;minDate;maxDate" for rows whose class code is
    ''' neither "H" nor "T", whose account number is positive, and when utlReport allows
    ''' drill-downs. An accrual row for account 510 yields "3;510;" followed by both dates.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.BeforePrint
        Dim strDrillDownInfo As String = String.Empty

        If ((mtxtClassCode.AsString <> "H") And (mtxtClassCode.AsString <> "T")) And
            txtAccountNo.AsInteger() > 0 And
            utlReport.ShowDrillDowns Then
            ' create the DrillDownInfo string
            If mblnIsCashAccounting Then
                strDrillDownInfo = CStr(4) ' cash
            Else 'accrual 
                strDrillDownInfo = CStr(3)
            End If

            strDrillDownInfo = strDrillDownInfo & ";" &
                txtAccountNo.Text & ";" &
                 mdtmMinDate.ToString() & ";" & mdtmMaxDate.ToString()

        End If

        ' All five controls are assigned on every row, with an empty string when no drill-down
        ' applies.
        txtDescription.HyperLink = strDrillDownInfo
        txtQuantity.HyperLink = strDrillDownInfo
        txtQuantityLabel.HyperLink = strDrillDownInfo
        txtCol1.HyperLink = strDrillDownInfo
        txtCol2.HyperLink = strDrillDownInfo


    End Sub

    ''' <summary>
    ''' Strings are set first, then the fields are bound. FooterSetup_ReportStart also handles this
    ''' event.
    ''' </summary>
    Private Sub IncomeExpenseReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Call SetGuiStrings()
        Call SetDataFields()
    End Sub


    ' modifications for aex-309
    Private Sub SetGuiStrings()
        If Not prxLanguage.IsEnglish Then
            Me.lblDescription.Text = "Description"
            Me.lblAmount.Text = "Montant "
            Text5.Text = "Total des revenus"
            Text6.Text = "Total des dépenses"
        End If
    End Sub

    ''' <summary>
    ''' Creates the hidden fields that Detail, GroupHeader2 and GroupFooter4 dereference, so it must
    ''' run at report start, before any section formats.
    ''' </summary>
    Private Sub SetDataFields()
        ' modifications for aex-933 
        mtxtAccountCategory = utlReport.CreateHiddenField(Me.GroupHeader2, clsGXAccountBalance.enmCols.AccountCategory)
        mtxtClassCode = utlReport.CreateHiddenField(Me.Detail, clsGXAccountBalance.enmCols.ClassCode)
        utlReport.SetFieldAccountNumber(txtAccountNo, clsGXAccountBalance.enmCols.AccountNumber)
        utlReport.SetField(txtDescription, clsGXAccountBalance.enmCols.Description)
        utlReport.SetField(txtQuantity, clsGXAccountBalance.enmCols.Quantity)
        utlReport.SetFieldQuantity(txtQuantityLabel, clsGXAccountBalance.enmCols.QuantityLabel)

        ' Both amount columns bind to one balance column chosen by the accounting basis.
        ' Detail_Format then decides which column keeps the value.
        If mblnIsCashAccounting Then
            utlReport.SetFieldCurrency(txtCol1, clsGXAccountBalance.enmCols.CashBalance, , True)
            utlReport.SetFieldCurrency(txtCol2, clsGXAccountBalance.enmCols.CashBalance, , True)
        Else
            utlReport.SetFieldCurrency(txtCol1, clsGXAccountBalance.enmCols.Balance, , True)
            utlReport.SetFieldCurrency(txtCol2, clsGXAccountBalance.enmCols.Balance, , True)
        End If
        ' Grouping on AccountCategory yields one header and footer pair per category.
        utlReport.SetGroupHeader(Me.GroupHeader2, clsGXAccountBalance.enmCols.AccountCategory)
    End Sub
#End Region

#Region "IAEActiveReport Implementation"
    ''' <summary>
    ''' MemberwiseClone is a shallow copy, so the clone shares the original's control objects and
    ''' reference fields.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return DirectCast(Me.MemberwiseClone(), rptIncomeExpense)
    End Function

    ''' <summary>
    ''' Pass-through members exposing the base report's document, state, run and data source through
    ''' IAEActiveReport.
    ''' </summary>
    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return MyBase.Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        MyBase.Run()
    End Sub

    Public ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return MyBase.State
        End Get
    End Property

    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Get
            Return MyBase.DataSource
        End Get
        Set(value As Object)
            MyBase.DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a fresh header subreport each time the report header formats, matching this report's
    ''' print width. Its data rows are, in order, the date string, the accounting method and the
    ''' enterprise names.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        Dim rpt As rptCommonHeaderSubReport = New rptCommonHeaderSubReport()
        'Statement of Operations
        rpt.ReportName = utlMsg.GetString(-688294525)
        rpt.PrintWidth = Me.PrintWidth
        ' modification aex-309
        rpt.agxDataSource = {New clsLinqStringList(mstrDateString), New clsLinqStringList(mstrAccountingMethod), New clsLinqStringList(mstrEnterpriseNames)}
        subHeader.Report = rpt
    End Sub

    ''' <summary>
    ''' Sets up the shared page footer (report info, report date and rich-text footer) for the
    ''' current print width.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub

#End Region

End Class
