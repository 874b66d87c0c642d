''' <summary>
''' Payroll setup details report: the payroll settings, then the pay types, benefits and deductions
''' (rptPayrollSetup). It has no options.
''' </summary>
Friend Class frmPayrollSetupRptDlg
    Inherits agxReportForm

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True without doing any setup, because the report takes no options, so a caller that
    ''' checks this result always goes on to generate.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Return True
    End Function

#Region "Report"

    Public Overrides Function Generate() As Boolean

        ' The rows come from GetReportData, which is Friend Shared and so can be called without an
        ' instance of this form.
        Dim lstData As List(Of clsLinqPayrollSetup) = GetReportData()

        ' Stops before any report object is created when there are no pay types, benefits or
        ' deductions at all, and the caller gets False with the error code set on glbError.
        If lstData.Count = 0 Then
            glbError.SetError(-9501905) 'No Data to Display
            Return False
        End If

        Dim rptSetup As New rptPayrollSetup
        rptSetup.DataSource = lstData

        ' The viewer title is the main menu's item text. Success is judged by whether the viewer
        ' ended up with content, not only by the row count checked above.
        mfrmReportViewer.SetActiveReport(rptSetup, utlMsg.GetString(utlMsgBase.frmMainMenu.mnuPaPayrollSetupDetailsReport))
        Return mfrmReportViewer.HasContent

    End Function

    ''' <summary>
    ''' One row a pay type, then a benefit, then a deduction (the report groups on the record
    ''' type), each group by description.
    ''' </summary>
    Friend Shared Function GetReportData() As List(Of clsLinqPayrollSetup)

        Dim lstData As New List(Of clsLinqPayrollSetup)

        ' Each source is sorted on its own and appended in turn, so the list is already in pay
        ' type, benefit, deduction order before the report groups it.
        For Each objPayType As clsGXPayTypes In prvGXPayTypes.GetListAll().OrderBy(Function(x) x.Description)
            lstData.Add(New clsLinqPayrollSetup With {
                .RecordType = clsLinqPayrollSetup.enmRecordType.PayType,
                .Description = objPayType.Description,
                .AcctNo = GetAccountNumber(objPayType.ExpenseAccountID),
                .T4Box = objPayType.T4Box,
                .RL1Box = objPayType.RL1Box,
                .ROEEarnings = objPayType.IncludeOnROEEarnings,
                .ROEHours = objPayType.IncludeOnROEHours,
                .HSF = objPayType.HSF,
                .WCB = objPayType.WCB,
                .Vacationable = objPayType.Vacationable})
        Next

        ' Benefit rows leave ROEHours, Vacationable and the deduction-only fields unset, so those
        ' keep whatever defaults clsLinqPayrollSetup gives them.
        For Each objBenefit As clsGXBenefits In mgrGXBenefits.GetDictionaryAll().Values.OrderBy(Function(x) x.Description)
            lstData.Add(New clsLinqPayrollSetup With {
                .RecordType = clsLinqPayrollSetup.enmRecordType.Benefit,
                .Description = objBenefit.Description,
                .AcctNo = GetAccountNumber(objBenefit.ExpenseAccountID),
                .T4Box = objBenefit.T4Box,
                .RL1Box = objBenefit.RL1Box,
                .ROEEarnings = objBenefit.IncludeOnROEEarnings,
                .HSF = objBenefit.HSF,
                .WCB = objBenefit.WCB})
        Next

        For Each objDeduction As clsGXDeductions In mgrGXDeductions.GetListAll().OrderBy(Function(x) x.Description)
            ' Deduction rows look up three account numbers separately: expense, liability and
            ' employer share expense. Each one becomes Nothing on its own when its ID is blank or
            ' has no matching account.
            lstData.Add(New clsLinqPayrollSetup With {
                .RecordType = clsLinqPayrollSetup.enmRecordType.Deduction,
                .Description = objDeduction.Description,
                .AcctNo = GetAccountNumber(objDeduction.ExpenseAccountID),
                .T4Box = objDeduction.T4Box,
                .RL1Box = objDeduction.RL1Box,
                .DeductionType = objDeduction.DeductionType,
                .Tag = objDeduction.Tag,
                .MaxAnnual = objDeduction.MaxAnnualContribution,
                .LiabAcctNo = GetAccountNumber(objDeduction.LiabilityAccountID),
                .EmpShareRate = objDeduction.EmployerShareRate,
                .EmpExpAcctNo = GetAccountNumber(objDeduction.EmployerShareExpenseAccountID)})
        Next

        Return lstData

    End Function

    ''' <summary>
    ''' The account's number, or Nothing without an account.
    ''' </summary>
    Private Shared Function GetAccountNumber(ByVal strAccountID As String) As Integer?
        ' An empty or Nothing ID returns Nothing before any lookup is made. An ID with no matching
        ' account also gives Nothing, so that column shows empty instead of stopping the report.
        If String.IsNullOrEmpty(strAccountID) Then Return Nothing
        Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAccount(strAccountID)
        If objAccount Is Nothing Then Return Nothing
        Return objAccount.AccountNumber
    End Function

#End Region

End Class
