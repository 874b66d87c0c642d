' Prints an ActiveReports report of production unit cost per account for the end-date year and up
' to four earlier years, followed by a net line. The caller sets the write-only properties before
' the report runs, because the format events read them. At ReportStart the controls are bound to
' the data columns and the page captions are localized. Detail rows record their GroupBy type in
' msLastType, GroupFooter1 uses that type to store the group's totals as income or expense, and
' ReportFooter subtracts expense from income for each year.
Imports GrapeCity.ActiveReports


Friend Class ProductionUnitCostingAccountReport

#Region "Module Level variables"
    Private msTitle As String
    Private msAccountingMethod As String
    Private msQuantity As String
    Private msQuantityLabel As String
    ''' <summary>
    ''' Income totals captured from the "I" group footer, one per year column. If no such group
    ''' prints, they stay zero and each net value becomes the negated expense.
    ''' </summary>
    Private mdIncome As Decimal
    Private mdIncomeMinus1 As Decimal
    Private mdIncomeMinus2 As Decimal
    Private mdIncomeMinus3 As Decimal
    Private mdIncomeMinus4 As Decimal
    ''' <summary>
    ''' Expense totals captured from every group footer whose last detail row was not type "I". A
    ''' later non-"I" group overwrites an earlier one.
    ''' </summary>
    Private mdExpense As Decimal
    Private mdExpenseMinus1 As Decimal
    Private mdExpenseMinus2 As Decimal
    Private mdExpenseMinus3 As Decimal
    Private mdExpenseMinus4 As Decimal
    Private msIncomeLabel As String
    Private msExpenseLabel As String
    Private msNetIncomeLabel As String
    Private mblnShowFiveYear As Boolean
    Private mblnShowByEnterprise As Boolean
    ''' <summary>
    ''' GroupBy value of the most recently formatted detail row. GroupFooter1 reads it to decide
    ''' whether its totals are income or expense.
    ''' </summary>
    Private msLastType As String
    Private mdtmEndDate As Date
    ''' <summary>
    ''' Number of earlier years shown, used as a threshold throughout. Column MinusN is visible when
    ''' mintYears &gt; N-1, so 2 shows the current year, Minus1 and Minus2.
    ''' </summary>
    Private mintYears As Integer
    ''' <summary>
    ''' Fonts are created once and reused by every detail row instead of being allocated for each
    ''' row.
    ''' </summary>
    Private mfntBold As New Font("Arial", 10, FontStyle.Bold)
    Private mfntRegular As New Font("Arial", 10, FontStyle.Regular)
#End Region

#Region "Properties"
    ''' <summary>
    ''' Each setter only stores its value. Nothing is validated until the format events read it.
    ''' </summary>
    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            msTitle = Value
        End Set
    End Property

    Public WriteOnly Property Quantity() As String
        Set(ByVal Value As String)
            msQuantity = Value
        End Set
    End Property
    Public WriteOnly Property QuantityLabel() As String
        Set(ByVal Value As String)
            msQuantityLabel = Value
        End Set
    End Property

    Public WriteOnly Property AccountingMethod() As String
        Set(ByVal Value As String)
            msAccountingMethod = Value
        End Set
    End Property

    Public WriteOnly Property IncomeLabel() As String
        Set(ByVal Value As String)
            msIncomeLabel = Value
        End Set
    End Property

    Public WriteOnly Property ExpenseLabel() As String
        Set(ByVal Value As String)
            msExpenseLabel = Value
        End Set
    End Property

    Public WriteOnly Property NetIncomeLabel() As String
        Set(ByVal Value As String)
            msNetIncomeLabel = Value
        End Set
    End Property

    Public WriteOnly Property ShowFiveYear() As Boolean
        Set(ByVal Value As Boolean)
            mblnShowFiveYear = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the year part is used, to build the column headings.
    ''' </summary>
    Public WriteOnly Property EndDate() As Date
        Set(ByVal Value As Date)
            mdtmEndDate = Value
        End Set
    End Property

    Public WriteOnly Property ShowByEnterprise() As Boolean
        Set(ByVal Value As Boolean)
            mblnShowByEnterprise = Value
        End Set
    End Property
    Public WriteOnly Property Years() As Integer
        Set(ByVal Value As Integer)
            mintYears = Value
        End Set
    End Property
#End Region

#Region "Events"
    ''' <summary>
    ''' Binding must happen here, before any section formats, so that Fields("GroupBy") and
    ''' Fields("ClassCode") can be read in the format events.
    ''' </summary>
    Private Sub ProductionUnitCostingSummaryReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetDataFields()
        FillFrenchCaptions()
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Dim iYear As Integer
        lblTitle.Text = msTitle
        txtName.Text = mgrGXBusinessInformation.Settings().CompanyName
        txtAccountingMethod.Text = msAccountingMethod
        ' The message template fills in the quantity value and its label.
        txtQuantityTitle.Text = utlMsg.GetString(249031908, msQuantity, msQuantityLabel, "")
        ' Headings count back from the end-date year. With year Y and mintYears = 2, the headings
        ' are Y-2, Y-1 and Y, and the Minus3 and Minus4 headings stay hidden.
        iYear = mdtmEndDate.Year
        If mintYears > 3 Then
            txtYearMinus4.Text = CStr(iYear - 4)
            txtYearMinus4.Visible = True
        End If
        If mintYears > 2 Then
            txtYearMinus3.Text = CStr(iYear - 3)
            txtYearMinus3.Visible = True
        End If
        If mintYears > 1 Then
            txtYearMinus2.Text = CStr(iYear - 2)
            txtYearMinus2.Visible = True
        End If
        If mintYears > 0 Then
            txtYearMinus1.Text = CStr(iYear - 1)
            txtYearMinus1.Visible = True
        End If
        txtYear.Text = CStr(iYear)
    End Sub

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        If mgrGXPreferences.Settings().ShowPrintDateOnReports Then
            ' Format$ with "d" gives the short date and "T" the long time, both in the current
            ' culture.
            lblPrintDateTime.Text = Format$(Now, "d") & " " & Format$(Now, "T")
        Else
            lblPrintDateTime.Text = ""
        End If
    End Sub
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim sT As String
        ' In per-account mode, only class "D" or "S" rows show balances. Other classes print as
        ' label rows with the balances hidden.
        If Not mblnShowByEnterprise Then
            sT = Fields("ClassCode").Value
            If sT = "D" Or sT = "S" Then
                txtBalance.Visible = True
                txtBalanceMinus1.Visible = mintYears > 0
                txtBalanceMinus2.Visible = mintYears > 1
                txtBalanceMinus3.Visible = mintYears > 2
                txtBalanceMinus4.Visible = mintYears > 3
            Else
                txtBalance.Visible = False
                txtBalanceMinus1.Visible = False
                txtBalanceMinus2.Visible = False
                txtBalanceMinus3.Visible = False
                txtBalanceMinus4.Visible = False
            End If
            ' Class "P" rows print the account number and description in bold. Every other class
            ' resets them to regular, since the same controls are reused row after row.
            If sT = "P" Then
                'bold font 
                txtAcctNo.Font = mfntBold
                txtDescription.Font = mfntBold
            Else
                txtAcctNo.Font = mfntRegular
                txtDescription.Font = mfntRegular
            End If

        Else
            'only show the total, so always show everything
            txtBalanceMinus1.Visible = mintYears > 0
            txtBalanceMinus2.Visible = mintYears > 1
            txtBalanceMinus3.Visible = mintYears > 2
            txtBalanceMinus4.Visible = mintYears > 3
        End If
        ' Recorded on every row, so the footer sees the type of the last row in the group.
        msLastType = Fields("GroupBy").Value
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' Enterprise mode swaps the account number and description columns for the enterprise
        ' name.
        If mblnShowByEnterprise Then
            txtAcctNo.Visible = False
            txtDescription.Visible = False
            txtEnterprise.Visible = True
        Else
            txtAcctNo.Visible = True
            txtDescription.Visible = True
            txtEnterprise.Visible = False
        End If
        ' The "I" group gets income captions and any other value gets expense captions. Replace
        ' strips the colons from the label text.
        If CStr(Fields("GroupBy").Value) = "I" Then
            txtGroupBy.Text = utlMsg.GetString(237404438, "", "", "")
            txtQuantityLabel.Text = Replace(utlMsg.GetString(948293952, msQuantityLabel, "", ""), ":", "")
        Else
            txtGroupBy.Text = utlMsg.GetString(-408405513, "", "", "")
            txtQuantityLabel.Text = Replace(utlMsg.GetString(-375806207, msQuantityLabel, "", ""), ":", "")
        End If
    End Sub
    Private Sub GroupFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' msLastType comes from the group's last detail row. If a group has no detail rows, the
        ' previous group's type carries over.
        If msLastType = "I" Then
            mdIncome = txtGBalance.Value
            mdIncomeMinus1 = txtGBalanceMinus1.Value
            mdIncomeMinus2 = txtGBalanceMinus2.Value
            mdIncomeMinus3 = txtGBalanceMinus3.Value
            mdIncomeMinus4 = txtGBalanceMinus4.Value
            txtGroupLabel.Text = utlMsg.GetString(859937846, msQuantityLabel, "", "")
        Else
            mdExpense = txtGBalance.Value
            mdExpenseMinus1 = txtGBalanceMinus1.Value
            mdExpenseMinus2 = txtGBalanceMinus2.Value
            mdExpenseMinus3 = txtGBalanceMinus3.Value
            mdExpenseMinus4 = txtGBalanceMinus4.Value
            txtGroupLabel.Text = utlMsg.GetString(-2114726637, msQuantityLabel, "", "")
        End If
        ' Visibility follows the same mintYears thresholds as the detail and header columns,
        ' keeping the columns aligned.
        txtGBalanceMinus4.Visible = mintYears > 3
        txtGBalanceMinus3.Visible = mintYears > 2
        txtGBalanceMinus2.Visible = mintYears > 1
        txtGBalanceMinus1.Visible = mintYears > 0
    End Sub
    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        txtNetIncomeLabel.Value = utlMsg.GetString(-2030213243, msQuantityLabel, "", "")
        ' Net is computed per year. For example, income 500 and expense 320 give 180. Hidden years
        ' are still computed, just not shown.
        txtNBalance.Value = mdIncome - mdExpense
        txtNBalanceMinus1.Value = mdIncomeMinus1 - mdExpenseMinus1
        txtNBalanceMinus2.Value = mdIncomeMinus2 - mdExpenseMinus2
        txtNBalanceMinus3.Value = mdIncomeMinus3 - mdExpenseMinus3
        txtNBalanceMinus4.Value = mdIncomeMinus4 - mdExpenseMinus4
        txtNBalanceMinus4.Visible = mintYears > 3
        txtNBalanceMinus3.Visible = mintYears > 2
        txtNBalanceMinus2.Visible = mintYears > 1
        txtNBalanceMinus1.Visible = mintYears > 0
    End Sub
#End Region

#Region "Methods"
    Private Sub FillFrenchCaptions()

        ' Only the fixed captions are translated. ReportHeader_Format later assigns lblTitle from
        ' the Title property.
        If Not prxLanguage.IsEnglish() Then
            lblTitle.Text = "Coût par unité de production par compte"
            lblPage.Text = "Page"
            lblPageOf.Text = "de"
        End If
    End Sub
    Private Sub SetDataFields()
        ' Grouping on GroupBy produces the income and expense blocks, which GroupFooter1 then
        ' tells apart.
        utlReport.SetGroupHeader(Me.GroupHeader1, clsLinqBenchmarking_PUC.enmCols.GroupBy)
        utlReport.SetField(Me.txtEnterprise, clsLinqBenchmarking_PUC.enmCols.EnterpriseName, "")
        utlReport.SetField(Me.txtAcctNo, clsLinqBenchmarking_PUC.enmCols.ReportAccountID, "")
        utlReport.SetField(Me.txtDescription, clsLinqBenchmarking_PUC.enmCols.ReportDescription, "")
        utlReport.SetField(Me.txtBalance, clsLinqBenchmarking_PUC.enmCols.Balance, "")
        utlReport.SetField(Me.txtBalanceMinus1, clsLinqBenchmarking_PUC.enmCols.BalanceMinus1, "")
        utlReport.SetField(Me.txtBalanceMinus2, clsLinqBenchmarking_PUC.enmCols.BalanceMinus2, "")
        utlReport.SetField(Me.txtBalanceMinus3, clsLinqBenchmarking_PUC.enmCols.BalanceMinus3, "")
        utlReport.SetField(Me.txtBalanceMinus4, clsLinqBenchmarking_PUC.enmCols.BalanceMinus4, "")

        ' The net boxes are bound to the balance columns, but ReportFooter_Format overwrites their
        ' values.
        utlReport.SetField(Me.txtNBalance, clsLinqBenchmarking_PUC.enmCols.Balance, "")
        utlReport.SetField(Me.txtNBalanceMinus1, clsLinqBenchmarking_PUC.enmCols.BalanceMinus1, "")
        utlReport.SetField(Me.txtNBalanceMinus2, clsLinqBenchmarking_PUC.enmCols.BalanceMinus2, "")
        utlReport.SetField(Me.txtNBalanceMinus3, clsLinqBenchmarking_PUC.enmCols.BalanceMinus3, "")
        utlReport.SetField(Me.txtNBalanceMinus4, clsLinqBenchmarking_PUC.enmCols.BalanceMinus4, "")


        ' These group-footer boxes supply the totals that GroupFooter1_Format copies into the
        ' income or expense fields.
        utlReport.SetField(Me.txtGBalance, clsLinqBenchmarking_PUC.enmCols.Balance, "")
        utlReport.SetField(Me.txtGBalanceMinus1, clsLinqBenchmarking_PUC.enmCols.BalanceMinus1, "")
        utlReport.SetField(Me.txtGBalanceMinus2, clsLinqBenchmarking_PUC.enmCols.BalanceMinus2, "")
        utlReport.SetField(Me.txtGBalanceMinus3, clsLinqBenchmarking_PUC.enmCols.BalanceMinus3, "")
        utlReport.SetField(Me.txtGBalanceMinus4, clsLinqBenchmarking_PUC.enmCols.BalanceMinus4, "")
    End Sub
#End Region

End Class
