Partial Class rptIncomeExpenseChart

    ''' <summary>
    ''' The styles ReportStyle gives a title. The value comes from the income and expense dialog's
    ''' style list (genmIncExpReportStyle): its General chart runs by accounting period. The
    ''' year-to-date and fiscal-year styles have no entry in that list, so they follow its last
    ''' member and no style the dialog offers now reaches them.
    ''' </summary>
    Private Enum reportStyles As Integer
        rptAccountPeriodIncomeExpense = genmIncExpReportStyle.General
        rptYTDIncomeExpense = genmIncExpReportStyle.FiveYearExpense + 1
        rptFiscalYearIncomeExpense
    End Enum

    ''' <summary>
    ''' Message keys of the three titles, under the names the code gives them. Their numbers are
    ''' not in the program's files; each takes the value after the member before it.
    ''' </summary>
    Private Enum LanguageID As Integer
        FinStatements_Formatting_IncomeStmtMonthly
        FinStatements_Formatting_IncomeStmtYTD
        FinStatements_Formatting_IncomeStmtFiscalY
    End Enum

End Class
