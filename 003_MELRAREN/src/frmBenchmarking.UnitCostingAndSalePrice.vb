' Drives the production unit costing and average sale price reports on the benchmarking form.
' Control events pass changed inputs to GenerateReportPUC or GenerateReportASP; text and combo
' edits only trigger this when mobjDirtyTemp reports a change. Each generator checks its inputs,
' asks mobjReports to build the data, then picks a display routine that clears flxResultsPUC and
' refills it from mobjReports.lstPUCSummary, with one, two or three text columns followed by one
' currency column per year. Nothing is generated while mblnLoading is set. After a run,
' mblnPUCGenerated or mblnASPGenerated is set.
Partial Class frmBenchmarking
    Inherits frmBase

#Region "Variables - Global - Production Unit Costing"

#End Region

#Region "Variables - Global - Average Sale Price"

#End Region

#Region "Summary - Events - Production Unit Costing"

    ''' <summary>
    ''' Both method radio buttons share this handler, and CheckedChanged fires for the button losing
    ''' its check as well as the one gaining it; testing Checked makes one switch produce a single
    ''' regeneration instead of two.
    ''' </summary>
    Private Sub optMethodAccrualPUC_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optMethodCashPUC.CheckedChanged, optMethodAccrualPUC.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            GenerateReportPUC()
        End If
    End Sub

    Private Sub ctxtQuantityPUC_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles ctxtQuantityPUC.Leave
        ' Pushes the typed text into Value before the dirty test, so the report is built from what
        ' the user entered rather than the previous value.
        CType(sender, C1.Win.C1Input.C1NumericEdit).UpdateValueWithCurrentText()

        ' Regenerates only when mobjDirtyTemp reports a change, so tabbing through the field
        ' without editing it does not rebuild the grid.
        If mobjDirtyTemp.IsDirty Then
            GenerateReportPUC()
        End If
    End Sub

    Private Sub ctxtQuantityPUC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ctxtQuantityPUC.KeyPress
        ' Enter regenerates without leaving the field, under the same dirty rule as Leave.
        If (e.KeyChar = ChrW(Keys.Return)) And mobjDirtyTemp.IsDirty Then
            GenerateReportPUC()
        End If
    End Sub

    Private Sub cboQuantityLabelPUC_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles cboQuantityLabelPUC.Leave
        If mobjDirtyTemp.IsDirty Then
            GenerateReportPUC()
        End If
    End Sub

    Private Sub cboQuantityLabelPUC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboQuantityLabelPUC.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) And mobjDirtyTemp.IsDirty Then
            GenerateReportPUC()
        End If
    End Sub

    Private Sub ctxtQuantityPUC_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles ctxtQuantityPUC.Validated
        ' An empty or zero quantity is replaced with 1 once the control validates, so a per-unit
        ' figure always has a divisor to show; the checks in GenerateReportPUC cover a run that
        ' starts before validation.
        If (ctxtQuantityPUC.ValueIsDbNull) Then
            ctxtQuantityPUC.Value = 1
        End If
        If (Val(ctxtQuantityPUC.Value) = 0) Then
            ctxtQuantityPUC.Value = 1
        End If

    End Sub

    Private Sub cboYearPUC_AEModified(ByVal sender As Object, ByVal e As EventArgs) Handles cboYearPUC.AEModified
        ' A year change always regenerates, with no dirty check.
        GenerateReportPUC()
    End Sub

    Private Sub lnkIncomeAccountsPUC_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkIncomeAccountsPUC.LinkClicked
        Dim frmSelect = New frmAccountSelectMulti
        ' The dialog receives the current selection list, the full list of income accounts from
        ' mobjReports, and a caption.
        frmSelect.InitializeForm(mlstIncomePUC, mobjReports.GetIncomeAccounts, utlMsg.GetString(237404438))  'Income Accounts

        ' On OK the form is marked dirty and the report rebuilt. On cancel nothing is regenerated.
        ' The dialog is disposed either way, because a form shown with ShowDialog is not disposed
        ' when it closes.
        If frmSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportPUC()
        End If
        frmSelect.Dispose()
    End Sub

    Private Sub lnkExpenseAccountsPUC_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkExpenseAccountsPUC.LinkClicked
        Dim frmSelect = New frmAccountSelectMulti
        frmSelect.InitializeForm(mlstExpensesPUC, mobjReports.GetExpenseAccounts, utlMsg.GetString(-408405513))  'Expense Accounts

        If frmSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportPUC()
        End If
        frmSelect.Dispose()
    End Sub

    Private Sub lnkEnterprisesPUC_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkEnterprisesPUC.LinkClicked
        SelectEnterprisesPUC()
    End Sub

    Private Sub chkShowFiveYearPUC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowFiveYearPUC.CheckedChanged
        ' EnableForm runs before regeneration, so the controls are updated before the grid is
        ' rebuilt in the new one-year or five-year layout.
        EnableForm()
        GenerateReportPUC()
    End Sub


#End Region

#Region "Summary - Procedures - Production Unit Costing"

    ''' <summary>
    ''' Uses the same select, mark dirty, regenerate and dispose pattern as the account links, but
    ''' for mlstEnterprisePUC, which only the by-enterprise report reads.
    ''' </summary>
    Private Sub SelectEnterprisesPUC()
        Dim frmSelect As New frmEnterpriseSelectMulti
        frmSelect.InitializeForm(mlstEnterprisePUC, -1) 'no logic regarding which enterprise can be selected
        If frmSelect.ShowDialog() = Windows.Forms.DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportPUC()
        End If
        frmSelect.Dispose()
    End Sub

    ''' <summary>
    ''' blnCreateReport is passed unchanged to the mobjReports generator. Every caller in this file
    ''' relies on the default False.
    ''' </summary>
    Private Sub GenerateReportPUC(Optional ByVal blnCreateReport As Boolean = False)

        ' Control events fired while the form is loading would otherwise build reports from
        ' half-initialised inputs.
        If mblnLoading Then Return

        ' A null quantity shows an error and returns focus to the field, and no report is built.
        If ctxtQuantityPUC.ValueIsDbNull Then
            utlMsg.ShowErrorMessage(-1515912925) 'Target unit not valid
            ctxtQuantityPUC.Focus()
            Return
        End If

        ' The exact value is tested, so only a true zero is rejected here. The report calls below
        ' also receive the exact value through CDec.
        If (CDec(ctxtQuantityPUC.Value) = 0) Then
            utlMsg.ShowMessage(530468632) 'Target unit cannot be 0.
            ctxtQuantityPUC.Focus()
            Return
        End If

        ' A blank unit label is replaced with a lowercased message wrapped in angle brackets.
        ' mstrQuantityLabelPUC feeds every header and row label the display routines write, so it
        ' must be set before they run.
        If (cboQuantityLabelPUC.Text.Trim = String.Empty) Then
            mstrQuantityLabelPUC = "<" + LCase(utlMsg.GetString(641868164)) + ">"
        Else
            mstrQuantityLabelPUC = cboQuantityLabelPUC.Text
        End If

        ' The wait cursor is restored at the end of this method only.
        Cursor.Current = Cursors.WaitCursor

        'create report summary
        Select Case True
            Case optTypeSummaryPUC.Checked
                ' The display routine that follows reads mobjReports.lstPUCSummary, so this Gen
                ' call must come first. The cash flag is optMethodCashPUC.Checked, which makes
                ' accrual simply the unchecked state.
                mobjReports.GenProductionUnitCostingSummary(mlstIncomePUC, mlstExpensesPUC, mlstExcludeAccountsPUC, CDec(ctxtQuantityPUC.Value), mstrQuantityLabelPUC, chkShowFiveYearPUC.Checked, optMethodCashPUC.Checked, blnCreateReport, cboYearPUC.AEValue)

                If chkShowFiveYearPUC.Checked Then
                    DisplayProductionUnitCostingSummary5Year()
                Else
                    DisplayProductionUnitCostingSummary()
                End If

                'create report summary by account
            Case optTypeAccountPUC.Checked
                ' Uses the same arguments as the summary; only the generator and the display
                ' layout differ.
                mobjReports.GenProductionUnitCostingByAccount(mlstIncomePUC, mlstExpensesPUC, mlstExcludeAccountsPUC, CDec(ctxtQuantityPUC.Value), mstrQuantityLabelPUC, chkShowFiveYearPUC.Checked, optMethodCashPUC.Checked, blnCreateReport, cboYearPUC.AEValue)

                If chkShowFiveYearPUC.Checked Then
                    DisplayProductionUnitCostingByAccount5Year()
                Else
                    DisplayProductionUnitCostingByAccount()
                End If

                'create report summary by enterprise
            Case optTypeEnterprisePUC.Checked
                ' The only generator that also gets the enterprise selection and
                ' mdicEnterpriseSplitsPUC.
                mobjReports.GenProductionUnitCostingByEnterprise(mlstIncomePUC, mlstExpensesPUC, mlstExcludeAccountsPUC, mlstEnterprisePUC, CDec(ctxtQuantityPUC.Value), mstrQuantityLabelPUC, chkShowFiveYearPUC.Checked, optMethodCashPUC.Checked, blnCreateReport, cboYearPUC.AEValue, mdicEnterpriseSplitsPUC)
                If chkShowFiveYearPUC.Checked Then
                    DisplayProductionUnitCostingByEnterprise5Year()
                Else
                    DisplayProductionUnitCostingByEnterprise()
                End If
        End Select

        'Keep track of whether report is generated or not
        mblnPUCGenerated = True

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' One-year summary: a label column and one currency column, with one row per summary entry.
    ''' </summary>
    Private Sub DisplayProductionUnitCostingSummary()
        flxResultsPUC.agxRedrawOff()
        flxResultsPUC.agxReset()
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 30, True)
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iCurrency, 15, True)

        mstrCurrentReportTitle = utlMsg.GetString(1578675075)

        flxResultsPUC.agxAddRowTitle(mstrCurrentReportTitle)
        ' The caption is the header message, a comma, then "/" and the unit label.
        flxResultsPUC.agxAddRowHeader(utlMsg.GetString(-108774895) + ",/" + mstrQuantityLabelPUC)

        For Each objEnt As clsLinqBenchmarking_PUC In mobjReports.lstPUCSummary
            flxResultsPUC.agxAddRow()
            Dim iLastRow As Integer = flxResultsPUC.agxLastRow()
            ' The row label is a message formatted with the unit label. A GroupBy other than "I",
            ' "E" or "N" leaves column 0 blank, but the balance is still written.
            Select Case objEnt.GroupBy
                Case "I" 'Income
                    flxResultsPUC(iLastRow, 0) = utlMsg.GetString(948293952, mstrQuantityLabelPUC)
                Case "E" 'Expenses
                    flxResultsPUC(iLastRow, 0) = utlMsg.GetString(-375806207, mstrQuantityLabelPUC)
                Case "N" 'Net
                    flxResultsPUC(iLastRow, 0) = utlMsg.GetString(-2030213243, mstrQuantityLabelPUC)
            End Select
            flxResultsPUC(iLastRow, 1) = objEnt.Balance
        Next

        flxResultsPUC.agxRedrawOn()
    End Sub

    ''' <summary>
    ''' Five-year summary: the label column, then one currency column per year, oldest on the left.
    ''' </summary>
    Private Sub DisplayProductionUnitCostingSummary5Year()
        Dim intIndex As Integer
        Dim iTotalCols As Integer = 0
        Dim objTempPUC As New clsLinqBenchmarking_PUC
        'Get total number of years to display so we can set columns in FG
        If Not mobjReports.lstPUCSummary Is Nothing Then
            objTempPUC = mobjReports.lstPUCSummary(0)
            iTotalCols = objTempPUC.TotalYears - 1
        End If


        flxResultsPUC.agxRedrawOff()
        flxResultsPUC.agxReset()
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 30, True)
        For intIndex = 0 To iTotalCols
            flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iCurrency, 16, True)
        Next
        mstrCurrentReportTitle = utlMsg.GetString(1578675075)

        flxResultsPUC.agxAddRowTitle(mstrCurrentReportTitle)
        ' The first entry's GridHeader is appended to the header message to supply the year
        ' captions.
        flxResultsPUC.agxAddRowHeader(utlMsg.GetString(-108774895) + objTempPUC.GridHeader)

        'Loop through values to load data directly into grid
        For Each objEnt As clsLinqBenchmarking_PUC In mobjReports.lstPUCSummary
            flxResultsPUC.agxAddRow()
            Dim iLastRow As Integer = flxResultsPUC.agxLastRow()
            Select Case objEnt.GroupBy
                Case "I" 'Income
                    flxResultsPUC(iLastRow, 0) = utlMsg.GetString(948293952, mstrQuantityLabelPUC)
                Case "E" 'Expense
                    flxResultsPUC(iLastRow, 0) = utlMsg.GetString(-375806207, mstrQuantityLabelPUC)
                Case "N" 'Net
                    flxResultsPUC(iLastRow, 0) = utlMsg.GetString(-2030213243, mstrQuantityLabelPUC)
            End Select
            ' Column = iTotalCols - intIndex + 1. With TotalYears 5, iTotalCols is 4: intIndex 4
            ' puts BalanceMinus4 in column 1 and intIndex 0 puts Balance in column 5. With
            ' TotalYears 3: BalanceMinus2 goes to column 1, Balance to column 3. An index above 4
            ' has no Case, and its cell stays empty.
            For intIndex = iTotalCols To 0 Step -1
                Select Case intIndex
                    Case 4
                        flxResultsPUC(iLastRow, iTotalCols - intIndex + 1) = objEnt.BalanceMinus4
                    Case 3
                        flxResultsPUC(iLastRow, iTotalCols - intIndex + 1) = objEnt.BalanceMinus3
                    Case 2
                        flxResultsPUC(iLastRow, iTotalCols - intIndex + 1) = objEnt.BalanceMinus2
                    Case 1
                        flxResultsPUC(iLastRow, iTotalCols - intIndex + 1) = objEnt.BalanceMinus1
                    Case 0 'latest year
                        flxResultsPUC(iLastRow, iTotalCols - intIndex + 1) = objEnt.Balance
                End Select
            Next
        Next

        flxResultsPUC.agxRedrawOn()
    End Sub

    ''' <summary>
    ''' By-account layout: account ID, description, and one currency column.
    ''' </summary>
    Private Sub DisplayProductionUnitCostingByAccount()
        Dim strCurrentGroup As String = String.Empty

        flxResultsPUC.agxRedrawOff()
        flxResultsPUC.agxReset()
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 10, True)
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 30, True)
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iCurrency, 15, True)

        mstrCurrentReportTitle = utlMsg.GetString(-180038439)
        flxResultsPUC.agxAddRowTitle(mstrCurrentReportTitle)

        For Each objEnt As clsLinqBenchmarking_PUC In mobjReports.lstPUCSummary
            ' A header row is inserted whenever GroupBy changes, so entries must arrive grouped.
            ' If the groups interleave, the header repeats. "I" gets the income caption and any
            ' other value gets the expense caption.
            If objEnt.GroupBy <> strCurrentGroup Then 'get new headers
                strCurrentGroup = objEnt.GroupBy

                If strCurrentGroup = "I" Then  'if income then load income header
                    flxResultsPUC.agxAddRowHeader(utlMsg.GetString(237404438) + "," + utlMsg.GetString(237404438) + "," + utlMsg.GetString(-1339069166) + "/" + mstrQuantityLabelPUC)
                Else 'load expense header
                    flxResultsPUC.agxAddRowHeader(utlMsg.GetString(-408405513) + "," + utlMsg.GetString(-408405513) + "," + utlMsg.GetString(91537992) + "/" + mstrQuantityLabelPUC)
                End If
            End If
            flxResultsPUC.agxAddRow()
            flxResultsPUC(flxResultsPUC.agxLastRow(), 0) = objEnt.ReportAccountID
            flxResultsPUC(flxResultsPUC.agxLastRow(), 1) = objEnt.ReportDescription
            ' Rows whose ClassCode is "P" show a blank amount instead of a balance. The ID and
            ' description are still written.
            If objEnt.ClassCode = "P" Then
                flxResultsPUC(flxResultsPUC.agxLastRow(), 2) = String.Empty
            Else
                flxResultsPUC(flxResultsPUC.agxLastRow(), 2) = objEnt.Balance
            End If
        Next

        flxResultsPUC.agxRedrawOn()
    End Sub

    Private Sub DisplayProductionUnitCostingByAccount5Year()
        Dim intRow As Integer
        Dim strCurrentGroup As String = String.Empty
        Dim iTotalCols As Integer = 0
        Dim objTempPUC As New clsLinqBenchmarking_PUC
        Dim intIndex As Integer

        'Get total number of years to display so we can set columns in FG  
        If Not mobjReports.lstPUCSummary Is Nothing Then

            ' The column count is taken from the first entry's TotalYears, as in the five-year
            ' summary.
            iTotalCols = mobjReports.lstPUCSummary(0).TotalYears - 1
        End If

        flxResultsPUC.agxRedrawOff()
        flxResultsPUC.agxReset()
        ' Two text columns come first, so year columns start at index 2 here.
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 10, True)
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 40, True)
        For intIndex = 0 To iTotalCols
            flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iCurrency, 20, True)
        Next
        mstrCurrentReportTitle = utlMsg.GetString(-180038439)
        flxResultsPUC.agxAddRowTitle(mstrCurrentReportTitle)

        For Each objEnt As clsLinqBenchmarking_PUC In mobjReports.lstPUCSummary
            If objEnt.GroupBy <> strCurrentGroup Then 'get new headers
                strCurrentGroup = objEnt.GroupBy

                If strCurrentGroup = "I" Then  'if income then load income header
                    ' The year captions come from the entry that starts the group, not from the
                    ' first entry in the list.
                    flxResultsPUC.agxAddRowHeader(utlMsg.GetString(237404438) + "," + utlMsg.GetString(237404438) + objEnt.GridHeader)
                Else 'load expense header
                    flxResultsPUC.agxAddRowHeader(utlMsg.GetString(-408405513) + "," + utlMsg.GetString(-408405513) + objEnt.GridHeader)
                End If
            End If
            flxResultsPUC.agxAddRow()
            intRow = flxResultsPUC.agxLastRow()
            flxResultsPUC(intRow, 0) = objEnt.ReportAccountID
            flxResultsPUC(intRow, 1) = objEnt.ReportDescription

            ' Column = iTotalCols - intIndex + 2, because of the two text columns. With TotalYears
            ' 5, BalanceMinus4 lands in column 2 and Balance in column 6. ClassCode "P" rows get
            ' blank cells in every year.
            For intIndex = iTotalCols To 0 Step -1
                Select Case intIndex
                    Case 4
                        If objEnt.ClassCode = "P" Then
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = String.Empty
                        Else
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = objEnt.BalanceMinus4
                        End If
                    Case 3
                        If objEnt.ClassCode = "P" Then
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = String.Empty
                        Else
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = objEnt.BalanceMinus3
                        End If

                    Case 2
                        If objEnt.ClassCode = "P" Then
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = String.Empty
                        Else
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = objEnt.BalanceMinus2
                        End If

                    Case 1
                        If objEnt.ClassCode = "P" Then
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = String.Empty
                        Else
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = objEnt.BalanceMinus1
                        End If

                    Case 0 'latest year
                        If objEnt.ClassCode = "P" Then
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = String.Empty
                        Else
                            flxResultsPUC(intRow, iTotalCols - intIndex + 2) = objEnt.Balance
                        End If

                End Select
            Next

        Next

        flxResultsPUC.agxRedrawOn()
    End Sub

    ''' <summary>
    ''' By-enterprise layout: enterprise name and one currency column, with a header row at each
    ''' change of GroupBy.
    ''' </summary>
    Private Sub DisplayProductionUnitCostingByEnterprise()
        Dim strCurrentGroup As String = String.Empty


        flxResultsPUC.agxRedrawOff()
        flxResultsPUC.agxReset()
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 50, True)
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iCurrency, 50, True)

        mstrCurrentReportTitle = utlMsg.GetString(-223723559)
        flxResultsPUC.agxAddRowTitle(mstrCurrentReportTitle)

        For Each objEnt As clsLinqBenchmarking_PUC In mobjReports.lstPUCSummary
            If objEnt.GroupBy <> strCurrentGroup Then 'get new headers
                strCurrentGroup = objEnt.GroupBy

                If strCurrentGroup = "I" Then  'if income then load income header
                    flxResultsPUC.agxAddRowHeader(utlMsg.GetString(237404438) + "," + utlMsg.GetString(-1339069166) + "/" + mstrQuantityLabelPUC)
                Else 'load expense header
                    flxResultsPUC.agxAddRowHeader(utlMsg.GetString(-408405513) + "," + utlMsg.GetString(91537992) + "/" + mstrQuantityLabelPUC)
                End If
            End If
            flxResultsPUC.agxAddRow()
            flxResultsPUC(flxResultsPUC.agxLastRow(), 0) = objEnt.EnterpriseName
            flxResultsPUC(flxResultsPUC.agxLastRow(), 1) = objEnt.Balance
        Next

        flxResultsPUC.agxRedrawOn()
    End Sub

    ''' <summary>
    ''' Five-year by-enterprise: one name column, so the year offset is +1, the same as the
    ''' five-year summary.
    ''' </summary>
    Private Sub DisplayProductionUnitCostingByEnterprise5Year()
        Dim strCurrentGroup As String = String.Empty
        Dim intIndex As Integer
        Dim iTotalCols As Integer = 0
        Dim objTempPUC As New clsLinqBenchmarking_PUC
        'Get total number of years to display so we can set columns in FG
        If Not mobjReports.lstPUCSummary Is Nothing Then
            ' TotalYears is taken from the first entry, as in the other five-year layouts.
            iTotalCols = mobjReports.lstPUCSummary(0).TotalYears - 1
        End If
        flxResultsPUC.agxRedrawOff()
        flxResultsPUC.agxReset()
        flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 30, True)
        For intIndex = 0 To iTotalCols
            flxResultsPUC.agxAddCol(agxFlexGridBenchmarking.meStyle.iCurrency, 20, True)
        Next
        mstrCurrentReportTitle = utlMsg.GetString(-223723559)
        flxResultsPUC.agxAddRowTitle(mstrCurrentReportTitle)

        For Each objEnt As clsLinqBenchmarking_PUC In mobjReports.lstPUCSummary
            If objEnt.GroupBy <> strCurrentGroup Then 'get new headers
                strCurrentGroup = objEnt.GroupBy

                If strCurrentGroup = "I" Then  'if income then load income header
                    flxResultsPUC.agxAddRowHeader(utlMsg.GetString(237404438) + objEnt.GridHeader)
                Else 'load expense header
                    flxResultsPUC.agxAddRowHeader(utlMsg.GetString(-408405513) + objEnt.GridHeader)
                End If
            End If
            flxResultsPUC.agxAddRow()
            flxResultsPUC(flxResultsPUC.agxLastRow(), 0) = objEnt.EnterpriseName
            ' Same mapping as the five-year summary. For example, with TotalYears 4, BalanceMinus3
            ' goes to column 1 and Balance to column 4.
            For intIndex = iTotalCols To 0 Step -1
                Select Case intIndex
                    Case 4
                        flxResultsPUC(flxResultsPUC.agxLastRow(), iTotalCols - intIndex + 1) = objEnt.BalanceMinus4
                    Case 3
                        flxResultsPUC(flxResultsPUC.agxLastRow(), iTotalCols - intIndex + 1) = objEnt.BalanceMinus3
                    Case 2
                        flxResultsPUC(flxResultsPUC.agxLastRow(), iTotalCols - intIndex + 1) = objEnt.BalanceMinus2
                    Case 1
                        flxResultsPUC(flxResultsPUC.agxLastRow(), iTotalCols - intIndex + 1) = objEnt.BalanceMinus1
                    Case 0 'latest year
                        flxResultsPUC(flxResultsPUC.agxLastRow(), iTotalCols - intIndex + 1) = objEnt.Balance
                End Select
            Next
        Next

        flxResultsPUC.agxRedrawOn()
    End Sub
#End Region

#Region "Summary - Events - Average Sale Price"

    Private Sub chkShowFiveYearASP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowFiveYearASP.CheckedChanged
        ' EnableForm runs before regeneration, as on the costing tab.
        EnableForm()
        GenerateReportASP()
    End Sub
    Private Sub txtStartDateASP_AEModified(ByVal sender As Object, ByVal e As EventArgs) Handles txtStartDateASP.AEModified
        ' Date edits regenerate only when mobjDirtyTemp reports a change.
        If mobjDirtyTemp.IsDirty Then
            GenerateReportASP()
        End If
    End Sub

    Private Sub txtEndDateASP_AEModified(ByVal sender As Object, ByVal e As EventArgs) Handles txtEndDateASP.AEModified
        If mobjDirtyTemp.IsDirty Then
            GenerateReportASP()
        End If
    End Sub
    Private Sub lnkDateRangeASP_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkDateRangeASP.LinkClicked
        Dim frmSelect = New frmDateSelectRange
        ' The dialog is seeded with the current start and end dates. On OK both fields are
        ' overwritten and the report is rebuilt.
        frmSelect.InitializeForm(txtStartDateASP.AEValue, txtEndDateASP.AEValue, True)

        If frmSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtStartDateASP.AEValue = frmSelect.StartDate
            txtEndDateASP.AEValue = frmSelect.EndDate
            GenerateReportASP()
        End If
    End Sub

    Private Sub lnkIncomeAccountsASP_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkIncomeAccountsASP.LinkClicked

        Dim frmSelect As New frmAccountSelectMulti
        ' Edits mlstIncomeASP, which GenerateReportASP requires to be non-empty.
        frmSelect.InitializeForm(mlstIncomeASP, mobjReports.GetIncomeAccounts, utlMsg.GetString(237404438)) 'income

        If frmSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportASP()
        End If
        frmSelect.Dispose()

    End Sub

#End Region

#Region "Summary - Procedures - Average Sale Price"

    Private Sub chkShowZeroBalancesASP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowZeroBalancesASP.CheckedChanged
        ' Toggling zero balances always regenerates, with no dirty check.
        GenerateReportASP()
    End Sub


    ''' <summary>
    ''' iTotalVolume and strQuantityLabel start as 0 and empty, are handed to GenAverageSalePrice,
    ''' and are then passed only to the five-year display. The current-year display takes no
    ''' arguments.
    ''' </summary>
    Private Sub GenerateReportASP(Optional ByVal blnCreateReport As Boolean = False)
        Dim iTotalVolume As Integer
        Dim strQuantityLabel As String = String.Empty
        If mblnLoading Then Return

        ' With no income accounts there is nothing to average, so an error is shown and nothing is
        ' built.
        If mlstIncomeASP.Count = 0 Then
            utlMsg.ShowErrorMessage(-2111017177)  'No income accounts are selected.
            Return
        End If

        'Swap date if date range is incorrect.
        If txtEndDateASP.AEValue < txtStartDateASP.AEValue Then
            utlCmn.Swap(Of DateTime)(txtEndDateASP.AEValue, txtStartDateASP.AEValue)
        End If

        Cursor.Current = Cursors.WaitCursor
        ' The five-year flag, zero-balance flag and blnCreateReport are passed straight through.
        ' The display choice below must match the five-year flag used here.
        mobjReports.GenAverageSalePrice(mlstIncomeASP, txtStartDateASP.AEValue, txtEndDateASP.AEValue, chkShowFiveYearASP.Checked, chkShowZeroBalancesASP.Checked, blnCreateReport, iTotalVolume, strQuantityLabel)

        If chkShowFiveYearASP.Checked Then
            DisplayAverageSalePrice5Year(iTotalVolume, strQuantityLabel)
        Else
            DisplayAverageSalePriceCurrentYear()
        End If


        'Keep track of whether report is generated or not
        mblnASPGenerated = True

        Cursor.Current = Cursors.Default
    End Sub

#End Region


End Class
