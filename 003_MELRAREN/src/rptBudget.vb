' Prints an ActiveReports section report that compares actual and budget amounts per account line,
' grouped by budget section, with a subtotal per group and a net grand total. Callers set the
' write-only properties before the report runs. The header, group footers and report footer read
' these stored values rather than summing anything themselves. The two ReportStart handlers bind
' and format the controls, and the Format handlers then adjust each section as it prints. The data
' source must be a List(Of clsLinqBudgetLine), because Detail1_Format casts it to that type to
' look up each row's HasBudget.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Friend Class rptBudget

    ''' <summary>
    ''' Header text filled by the property setters and by ReportHeader1_Format; it reaches the page
    ''' only through the header subreport.
    ''' </summary>
    Private mstrReportTitle As String
    Private mstrReportDates As String
    Private mstrAccountingMethod As String
    Private mstrEnterprises As String

    ''' <summary>
    ''' Totals supplied by the caller, not computed here: GroupFooter1 prints the income or expense
    ''' pair, and ReportFooter1 prints the net pair.
    ''' </summary>
    Private mdecIncomeActual As Decimal
    Private mdecIncomeBudget As Decimal
    Private mdecExpenseActual As Decimal
    Private mdecExpenseBudget As Decimal
    Private mdecNetActual As Decimal
    Private mdecNetBudget As Decimal

    ''' <summary>
    ''' Hidden controls created in SetDataFields; the Format handlers read them to choose
    ''' indentation, bolding, blanking and which subtotal to print.
    ''' </summary>
    Private mtxtAccountId As SectionReportModel.TextBox
    Private mtxtAccountType As SectionReportModel.TextBox
    Private mtxtAccountClass As SectionReportModel.TextBox

    ''' <summary>
    ''' Captured at ReportStart so each detail row can go back to the plain font after a bold row.
    ''' </summary>
    Private mfntDefault As System.Drawing.Font

    Public WriteOnly Property ReportDates As GARDENIA.AEDateRange
        Set(value As GARDENIA.AEDateRange)
            ' Converted to display text right away, so only the formatted string is kept.
            mstrReportDates = utlReport.DateRange(value)
        End Set
    End Property
    Public WriteOnly Property AccountingMethod As String
        Set(value As String)
            ' Only "A" selects the first caption; any other value, including Nothing, selects the
            ' second.
            If value = "A" Then
                mstrAccountingMethod = utlMsg.GetString(1638515908, "", "", "")
            Else
                mstrAccountingMethod = utlMsg.GetString(393799200, "", "", "")
            End If
        End Set
    End Property
    Public WriteOnly Property Enterprises As List(Of String)
        Set(value As List(Of String))
            ' Nothing leaves the header line empty, while an empty list still produces the prefix
            ' with nothing after it.
            If value Is Nothing Then
                mstrEnterprises = String.Empty
            Else
                mstrEnterprises = utlMsg.GetString(-1220634250, "", "", "") + String.Join(", ", value.ToArray)
            End If
        End Set
    End Property

    Public WriteOnly Property IncomeActual As Decimal
        Set(value As Decimal)
            mdecIncomeActual = value
        End Set
    End Property
    Public WriteOnly Property IncomeBudget As Decimal
        Set(value As Decimal)
            mdecIncomeBudget = value
        End Set
    End Property
    Public WriteOnly Property ExpenseActual As Decimal
        Set(value As Decimal)
            mdecExpenseActual = value
        End Set
    End Property
    Public WriteOnly Property ExpenseBudget As Decimal
        Set(value As Decimal)
            mdecExpenseBudget = value
        End Set
    End Property
    Public WriteOnly Property NetActual As Decimal
        Set(value As Decimal)
            mdecNetActual = value
        End Set
    End Property
    Public WriteOnly Property NetBudget As Decimal
        Set(value As Decimal)
            mdecNetBudget = value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing until ReportHeader1_Format has run, because the title is assigned only
    ''' there.
    ''' </summary>
    Public Function GetTitle() As String
        Return mstrReportTitle
    End Function
    Private Sub AccountReferenceReport_ReportStart(ByVal sender As Object, ByVal eArgs As EventArgs) Handles MyBase.ReportStart
        ' The font is captured before the fields are bound, while txtDescription still has its
        ' design-time font.
        mfntDefault = txtDescription.Font
        SetGuiStrings()
        SetDataFields()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    'Text Box values
    Private Sub SetGuiStrings()
        lblActual.Text = utlMsg.GetString(-386923691, "", "", "") 'Actual
        lblBudget.Text = utlMsg.GetString(599649066, "", "", "") 'Budget
        lblDifference.Text = utlMsg.GetString(-1010105200, "", "", "") 'Difference
        lblPercent.Text = utlMsg.GetString(-2054382114, "", "", "") 'Percent (%)
        lblNetIncome.Text = utlMsg.GetStringAddColon(-1163580401, "") 'Net Income
    End Sub

    ''' <summary>
    ''' The hidden fields expose AccountID and ClassCode on detail rows and TypeCode on the group
    ''' footer without printing them. The subtotal and grand-total boxes are only formatted, not
    ''' bound, because the footer handlers assign their values.
    ''' </summary>
    Private Sub SetDataFields()
        mtxtAccountId = utlReport.CreateHiddenField(Detail1, clsLinqBudgetLine.menmCols.AccountID, "")
        mtxtAccountClass = utlReport.CreateHiddenField(Detail1, clsLinqBudgetLine.menmCols.ClassCode, "")
        mtxtAccountType = utlReport.CreateHiddenField(GroupFooter1, clsLinqBudgetLine.menmCols.TypeCode, "")

        utlReport.SetField(txtBudgetSection, clsLinqBudgetLine.menmCols.BudgetSection, "")
        utlReport.SetField(txtDescription, clsLinqBudgetLine.menmCols.DescriptionReport, "")
        utlReport.SetFieldCurrency(txtActual, clsLinqBudgetLine.menmCols.Actual, True, True)
        utlReport.SetFieldCurrency(txtBudget, clsLinqBudgetLine.menmCols.Budget, True, True)
        utlReport.SetFieldPercent(txtBudgetPercent, clsLinqBudgetLine.menmCols.BudgetPercentReport, 1)
        utlReport.SetFieldCurrency(txtBudgetDifference, clsLinqBudgetLine.menmCols.BudgetDifferenceReport, True, True)
        utlReport.SetField(txtBudgetDifferenceWord, clsLinqBudgetLine.menmCols.BudgetDifferenceReportWord, "")

        ' Consecutive rows that share a BudgetSection value form one group, with one header and
        ' one footer.
        utlReport.SetGroupHeader(GroupHeader1, clsLinqBudgetLine.menmCols.BudgetSection)

        utlReport.FormatFieldCurrency(txtActualSub, True, True)
        utlReport.FormatFieldCurrency(txtBudgetSub, True, True)
        utlReport.FormatFieldPercent(txtBudgetPercentSub, 1)
        utlReport.FormatFieldCurrency(txtBudgetDifferenceSub, True, True)

        utlReport.FormatFieldCurrency(txtActualGrand, True, True)
        utlReport.FormatFieldCurrency(txtBudgetGrand, True, True)
        utlReport.FormatFieldPercent(txtBudgetPercentGrand, 1)
        utlReport.FormatFieldCurrency(txtBudgetDifferenceGrand, True, True)
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' Compares the bound text with the enum name Income; any other value, including empty,
        ' gets the second heading.
        If txtBudgetSection.Text = genmAccountCategory.Income.ToString Then
            txtBudgetSection.Text = UCase(utlMsg.GetString(-1472797024, "", "", ""))
        Else
            txtBudgetSection.Text = UCase(utlMsg.GetString(-1501612298, "", "", ""))
        End If
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Starts from the default font on every row, because the same controls print each row and
        ' a bold font would otherwise carry over.
        Dim fntCurrent As System.Drawing.Font = mfntDefault

        ' Class H is bold, P and D are indented four spaces, and S is indented eight; any other
        ' code prints unchanged in the default font.
        Select Case mtxtAccountClass.Text
            Case "H" : fntCurrent = mfntDefault.GetBold
            Case "P"
                txtDescription.Text = "    " & txtDescription.Text
                ' Finds the first line in the data source with the same AccountID; for a P row
                ' without a budget, the amount columns are blanked and only the description
                ' remains.
                If Not CType(DataSource, List(Of clsLinqBudgetLine)).Find(Function(x) x.AccountID = mtxtAccountId.Text).HasBudget Then
                    txtActual.Text = String.Empty
                    txtBudget.Text = String.Empty
                    txtBudgetDifference.Text = String.Empty
                    txtBudgetPercent.Text = String.Empty
                    txtBudgetDifferenceWord.Text = String.Empty
                End If
            Case "D" : txtDescription.Text = "    " & txtDescription.Text
            Case "S" : txtDescription.Text = "        " & txtDescription.Text
        End Select

        txtDescription.Font = fntCurrent
        txtActual.Font = fntCurrent
        txtBudget.Font = fntCurrent
        txtBudgetDifference.Font = fntCurrent
        txtBudgetPercent.Font = fntCurrent
        txtBudgetDifferenceWord.Font = fntCurrent
    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format
        txtActualGrand.Value = mdecNetActual
        txtBudgetGrand.Value = mdecNetBudget
        ' The difference is always positive, and the word carries the direction: for budget 1000
        ' and actual 1200 it prints 200, 120 percent and the second word.
        txtBudgetDifferenceGrand.Value = Math.Abs(mdecNetBudget - mdecNetActual)
        txtBudgetPercentGrand.Value = GetPercent(mdecNetBudget, mdecNetActual)
        txtBudgetDifferenceWordGrand.Value = GetWord(mdecNetBudget, mdecNetActual)
    End Sub


    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        If mtxtAccountType.Text = "I" Or mtxtAccountType.Text = "P" Then
            txtTotalSub.Text = utlMsg.GetString(-1154939866, "", "", "")
            txtActualSub.Value = mdecIncomeActual
            txtBudgetSub.Value = mdecIncomeBudget
            txtBudgetDifferenceSub.Value = Math.Abs(mdecIncomeBudget - mdecIncomeActual)
            txtBudgetPercentSub.Value = GetPercent(mdecIncomeBudget, mdecIncomeActual)
            txtBudgetDifferenceWordSub.Value = GetWord(mdecIncomeBudget, mdecIncomeActual)
        Else
            txtTotalSub.Text = utlMsg.GetString(-293004320, "", "", "")
            txtActualSub.Value = mdecExpenseActual
            txtBudgetSub.Value = mdecExpenseBudget
            txtBudgetDifferenceSub.Value = Math.Abs(mdecExpenseBudget - mdecExpenseActual)
            txtBudgetPercentSub.Value = GetPercent(mdecExpenseBudget, mdecExpenseActual)
            txtBudgetDifferenceWordSub.Value = GetWord(mdecExpenseBudget, mdecExpenseActual)
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the budget is zero, which avoids dividing by it, and also when actual is zero
    ''' or negative; otherwise it gives actual as a percent of budget, so actual 750 against budget
    ''' 1000 gives 75.
    ''' </summary>
    Private Function GetPercent(decBudget As Decimal, decActual As Decimal) As Decimal
        If decBudget = 0 Then
            Return 0
        ElseIf decActual <= 0 Then
            Return 0
        Else
            Return (decActual / decBudget) * 100
        End If
    End Function

    Private Function GetWord(decBudget As Decimal, decActual As Decimal) As String
        ' At or under budget, including equal amounts, gives the first word; over budget gives the
        ' second.
        If decBudget - decActual >= 0 Then
            Return LCase(utlMsg.GetString(1032679305, "", "", ""))
        Else
            Return LCase(utlMsg.GetString(387248919, "", "", ""))
        End If
    End Function

    ''' <summary>
    ''' Builds a new common header subreport each time the header formats, passing three rows in
    ''' order: dates, accounting method, enterprises.
    ''' </summary>
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        Dim objReport As New rptCommonHeaderSubReport

        mstrReportTitle = utlMsg.GetString(1335205741, "", "", "")
        objReport.ReportName = mstrReportTitle
        objReport.PrintWidth = PrintWidth

        objReport.agxDataSource = { _
            New clsLinqStringList(mstrReportDates), _
            New clsLinqStringList(mstrAccountingMethod), _
            New clsLinqStringList(mstrEnterprises)}

        subHeader.Report = objReport
    End Sub

    ''' <summary>
    ''' A second ReportStart handler that sets up the page footer to the report's print width.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles MyBase.ReportStart
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub

End Class
