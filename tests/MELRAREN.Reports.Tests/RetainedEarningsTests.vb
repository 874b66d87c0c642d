''' <summary>
''' Retained earnings (grid): each row is the retained earnings a year opens with, so the 710.00
''' net income of 2025 (a 1,000.00 sale less 290.00 of expenses) shows on the 2026 row, once the
''' next year is added; the 2025 row opens at 0.
''' </summary>
Public Class RetainedEarningsTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub YearsNetIncomeOpensTheNextYear()
        Journal(#3/1/2025#, "101000", "401000", 1000D)
        Journal(#4/1/2025#, "506000", "101000", 290D)
        Assert.True(mgrGXFiscalYears.InsertNewFiscalYear(#1/1/2026#, #12/31/2026#), CStr(glbError.ErrorCode))
        Dim dlg As New frmRetainedEarningsRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        Dim astr = GridText(dlg).Split(CChar(vbLf))
        Assert.Equal({"2026" & vbTab & "710" & vbTab & "0" & vbTab & "0" & vbTab & "710", "2025" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0"},
                     astr.Select(Function(r) r.Split(CChar(vbTab))).Select(Function(c) c(0).Trim() & vbTab & String.Join(vbTab, c.Skip(c.Length - 4))).ToArray())
    End Sub

End Class
