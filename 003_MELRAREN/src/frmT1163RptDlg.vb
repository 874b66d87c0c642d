' Builds the T1163 report from this dialog by passing the chosen fiscal year and the cash or
' accrual choice to a data query, adding computed 9936, 9937 and 9938 rows, summing the rows and
' handing them to the report viewer. GetReportData runs the same steps for a given year without
' the dialog. The fiscal year is kept in a field because the 9936 to 9938 calculations read it, so
' it must be set before AddNonUserCodeBalances runs. Captions switch to French when the language
' is not English, and in federal mode the title shows 1273 instead of 1163.
Imports System.Drawing.Printing
Imports AECommon.clsGuiHelperCommon

Friend Class frmT1163RptDlg
    Inherits agxReportForm

    Private mdecCurRecapture As Decimal = 0
    Private mdecCurGrossIncome As Decimal
    Private mdecCurTotalExpense As Decimal
    ''' <summary>
    ''' Holds the last computed 9936 balance, which is the existing 9936 rows plus the depreciation
    ''' total.
    ''' </summary>
    Private mdec9936 As Decimal
    ''' <summary>
    ''' Read by Calc9936, Calc9937 and Calc9938, and assigned by GetReportData or GenerateReport
    ''' before the rows are adjusted.
    ''' </summary>
    Private mobjFiscalYear As clsGXFiscalYears

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' French captions are filled before SetCaptions, so the 1163 to 1273 swap also applies to the
    ''' translated title. Any exception is reported through glbError, and the method then returns
    ''' False.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            FillFrenchCaptions()
            SetControls()
            SetCaptions()

        Catch exc As Exception
            glbError.SetError(exc, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function

    Private Sub FillFrenchCaptions()

        If prxLanguage.IsEnglish() Then
            Exit Sub
        End If

        Me.Text = "Configuration du rapport PAS/T1163"
        optAccrual.Text = "Exercice"
        optCash.Text = "Caisse"

        grpAcctMethod.Text = "Méthode de comptabilité"
        optNone.Text = "Aucun"
        optMax.Text = "Taux maximum"
        optUser.Text = "Taux défini par l'utilisateur"
        grpDepreciation.Text = "Amortissement (DPA)"

    End Sub

    Private Sub SetControls()

        cboYear.AESetup()

        ' The depreciation options are shown only when the capital assets preference is on, but
        ' GetRate still reads them when they are hidden.
        grpDepreciation.Visible = mgrGXPreferences.Settings.ShowCapitalAssets

    End Sub

    Private Sub SetCaptions()
        If mgrGXAgriStability.IsFederal Then
            ' For example, "Configuration du rapport PAS/T1163" becomes "Configuration du rapport
            ' PAS/T1273".
            Me.Text = Me.Text.Replace("1163", "1273")
        End If
        lblYear.Text = utlMsg.GetString(1996995240, "", "", "")
    End Sub

    Public Overrides Function Generate() As Boolean
        Return GenerateReport()
    End Function


    ''' <summary>
    ''' Sets the shared fiscal year field first, because the added rows depend on it; the 9936 rate
    ''' still comes from the dialog's depreciation options as they stand.
    ''' </summary>
    Public Function GetReportData(objFiscalYear As clsGXFiscalYears, blnCash As Boolean) As List(Of clsLinqT1163)
        mobjFiscalYear = objFiscalYear
        Dim lstData = utlRptLinq.GetReportData_T1163(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd, blnCash)
        Call AddNonUserCodeBalances(lstData)
        Return utlRptLinq.SumT1163List(lstData)
    End Function

    Private Function GenerateReport() As Boolean

        ' If the account check fails, Exit Function returns the default False and no report is
        ' built.
        If Not CheckAccounts() Then Exit Function

        mobjFiscalYear = cboYear.AEGetFiscalYear()

        ' Uses the cash basis when optCash is checked and the accrual basis otherwise.
        Dim lstData = utlRptLinq.GetReportData_T1163(mobjFiscalYear.FiscalYearBegin, mobjFiscalYear.FiscalYearEnd, optCash.Checked)
        Call AddNonUserCodeBalances(lstData)
        Dim lstDataSum = utlRptLinq.SumT1163List(lstData)

        Dim rprt = New rptT1163
        rprt.DataSource = lstDataSum
        rprt.IsCash = optCash.Checked
        rprt.ReportTitle = utlMsg.GetString(-1677489224, "", "", "")
        rprt.FiscalYear = mobjFiscalYear
        mfrmReportViewer.SetActiveReport(rprt, utlMsg.GetString(762595764, "", "", ""))

        Return mfrmReportViewer.HasContent
    End Function

    Private Function CheckAccounts() As Boolean

        ' Continues at once when the check passes. Otherwise OK continues anyway, and any other
        ' result fires the chart of accounts link and stops.
        If mgrGXAccounts.CheckAccountsIncomeExpenseNoT1163() Then
            Return True
        End If

        Using dlg As New frmMessage
        dlg.AESetupFromError()
        dlg.AEAddButtonOK()
        dlg.AEAddButtonCancel()
        dlg.AEAddLink(utlMsg.GetString(413993723, "", "", ""), mgrGXObserver.enmObserverLaunch.ChartOfAccounts)
        If dlg.ShowDialog() = DialogResult.OK Then
            Return True
        Else
            dlg.AEFireLink()
            Return False
        End If
        End Using

    End Function

    ''' <summary>
    ''' Calc9936 has to read the query's 9936 rows before RemoveAll deletes them. For example, 9936
    ''' rows of 100 and 50 with a depreciation total of 200 become one 9936 row of 350. Rows for
    ''' 9937 and 9938 are then added from the previous year's inventory adjustments.
    ''' </summary>
    Private Sub AddNonUserCodeBalances(ByRef lstData As List(Of clsLinqT1163))
        ' The gross income and expense totals are rounded to two decimals and kept in fields.
        mdecCurGrossIncome = Math.Round(utlRptLinq.SumGrossFarmIncomeAmount(lstData), 2)
        mdecCurTotalExpense = Math.Round(utlRptLinq.SumGrossFarmExpenseAmount(lstData), 2)
        '## GET ALL NONUSER CODE BALANCE AND BUILD OBJECT
        mdec9936 = Calc9936(lstData)
        'REMOVE ALL Non user code before adding manual calculations
        lstData.RemoveAll(Function(x) x.LineCode = 9936)
        Dim objRow As New clsLinqT1163
        Call CreateNonUserObject(objRow, 9936, mdec9936)
        lstData.Add(objRow)
        objRow = New clsLinqT1163
        Call CreateNonUserObject(objRow, 9937, Calc9937())
        lstData.Add(objRow)
        objRow = New clsLinqT1163
        Call CreateNonUserObject(objRow, 9938, Calc9938())
        lstData.Add(objRow)
    End Sub

    ''' <summary>
    ''' Every computed row is an expense ("E") in section "NL", and its description is looked up by
    ''' code.
    ''' </summary>
    Private Sub CreateNonUserObject(ByRef objNew As clsLinqT1163, ByVal intCode As Integer, ByVal decBalance As Decimal)
        With objNew
            .LineCode = intCode
            .AccountType = "E"
            .ReportSection = "NL"
            .Balance = decBalance
            .Description = GetNonUserObjectDescription(intCode)
        End With
    End Sub

    Private Function GetNonUserObjectDescription(ByVal intCode As Integer) As String
        Select Case intCode
            Case 9936
                Return utlMsg.GetString(584165441, "", "", "")
            Case 9937
                Return utlMsg.GetString(584165440, "", "", "")
            Case 9938
                Return utlMsg.GetString(584165435, "", "", "")
            ' Any code other than 9936 to 9938 gets an empty description.
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Returns M for the maximum rate and U for a user-defined rate. N is returned when neither is
    ''' checked, which includes the None option.
    ''' </summary>
    Private Function GetRate() As String
        If optMax.Checked Then
            Return "M"
        ElseIf optUser.Checked Then
            Return "U"
        End If
        Return "N"
    End Function

    Private Function Calc9936(ByVal lstDataSum As List(Of clsLinqT1163)) As Decimal
        ' The balances of all existing 9936 rows are added. With no such row it is 0, so the
        ' result is then just the depreciation total for the chosen rate.
        Dim decDeprExpense = (From x In lstDataSum Where x.LineCode = 9936 Select x.Balance).Sum()
        Return decDeprExpense + utlRptLinq.GetDepreciationExpenseTotal(GetRate(), mobjFiscalYear.FiscalYearID)
    End Function

    Private Function Calc9937() As Decimal
        ' Uses the previous year's mandatory inventory adjustment, or 0 when there is no previous
        ' year or no adjustment record.
        Dim prevYear As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mobjFiscalYear)
        Dim decValue As Decimal = 0
        If prevYear IsNot Nothing Then
            Dim objAdjustments = mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(prevYear.FiscalYearID)
            decValue = If(objAdjustments Is Nothing, Decimal.Zero, objAdjustments.MandatoryInventoryAdjustmentAmount)
        End If

        Return decValue
    End Function

    Private Function Calc9938() As Decimal
        ' Works like Calc9937 but takes the optional inventory adjustment amount.
        Dim prevYear As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mobjFiscalYear)
        Dim decValue As Decimal = 0
        If prevYear IsNot Nothing Then
            Dim objAdjustments = mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(prevYear.FiscalYearID)
            decValue = If(objAdjustments Is Nothing, Decimal.Zero, objAdjustments.OptionalInventoryAdjustmentAmount)
        End If

        Return decValue
    End Function

End Class
