''' <summary>
''' Builds a T2042 report for a chosen fiscal year. Generation first checks the accounts, then loads
''' rows for the year's date range under the cash or accrual method. It replaces the user's 9936
''' rows with one computed depreciation row, and in cash mode it adds 9937 and 9938 rows from the
''' prior year's inventory adjustments. The rows are then summed and handed to the shared report
''' viewer. GenerateReport must set mobjFiscalYear before AddNonUserCodeBalances runs, because all
''' three Calc functions read it.
''' </summary>
Friend Class frmT2042RptDlg
    Inherits agxReportForm

    ''' <summary>
    ''' Assigned in GenerateReport from the year combo. Calc9936, Calc9937 and Calc9938 read it, so
    ''' they depend on that assignment happening first.
    ''' </summary>
    Private mobjFiscalYear As clsGXFiscalYears
    ''' <summary>
    ''' Holds the latest Calc9936 result and is overwritten on every generation.
    ''' </summary>
    Private mdec9936 As Decimal

    Public Overrides Function InitializeReport() As Boolean
        ' When capital assets are switched off in preferences, the depreciation rate options are
        ' hidden.
        If Not mgrGXPreferences.Settings.ShowCapitalAssets Then
            Me.grpDepreciation.Visible = False
        End If

        SetGUIStrings()

        SetControls()
        Return True
    End Function

    Private Sub SetControls()
        Me.cboYear.AESetup()
    End Sub

    Public Overrides Function Generate() As Boolean
        Return GenerateReport()
    End Function

    Private Sub Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Function GenerateReport() As Boolean
        Dim strRate As String


        ' If the check fails and the user does not choose OK, generation stops without building a
        ' report.
        If CheckAccounts() Then
            mobjFiscalYear = cboYear.AEGetFiscalYear

            ' The rate letter defaults to N when neither Maximum nor User is checked, the same
            ' mapping GetRate uses.
            strRate = "N"
            If optMaximum.Checked Then
                strRate = "M"
            ElseIf optUser.Checked Then
                strRate = "U"
            End If

            Dim lstData As List(Of clsLinqT2042)

            ' The last argument is True for the cash method. The adjustment step that follows
            ' mutates this list in place, so the summary below includes the computed rows.
            lstData = utlRptLinq.GetReportData_T2042(mobjFiscalYear.FiscalYearBegin, mobjFiscalYear.FiscalYearEnd, optCash.Checked)

            'make adjustments to account balance for non-user code changes
            AddNonUserCodeBalances(lstData)

            Dim lstSummary As List(Of clsLinqT2042) = utlRptLinq.SumT2042List(lstData)


            Dim rptObject As New rptT2042
            rptObject.Rate = strRate
            rptObject.IsCash = optCash.Checked
            rptObject.FiscalYear = mobjFiscalYear
            rptObject.ReportTitle = utlMsg.GetString(-1596305684, "", "", "")
            rptObject.DataSource = lstSummary

            mfrmReportViewer.SetActiveReport(rptObject, utlMsg.GetString(-465721453, "", "", ""))

            ' The result reflects whether the viewer ended up with content, not only whether the
            ' report object was built.
            Return mfrmReportViewer.HasContent
        Else
            Return False
        End If

    End Function

    Private Function CheckAccounts() As Boolean
        'Check accounts


        If mgrGXAccounts.CheckAccountsIncomeExpenseNoT2042 Then
            Return True
        Else
            ' A failed check shows a message. OK continues anyway. Any other result fires the
            ' chart-of-accounts link and aborts generation.
            Dim frmError As New frmMessage

            frmError.AESetupFromError()
            frmError.AEAddButtonOK()
            frmError.AEAddButtonCancel()
            frmError.AEAddLink(utlMsg.GetString(413993723, "", "", ""), mgrGXObserver.enmObserverLaunch.ChartOfAccounts)
            Dim frmDialog As DialogResult = frmError.ShowDialog()

            If frmDialog = Windows.Forms.DialogResult.OK Then
                Return True
            Else
                frmError.AEFireLink()
                Return False
            End If
        End If
    End Function

    Private Sub AddNonUserCodeBalances(ByRef lstData As List(Of clsLinqT2042))
        Dim objNew As clsLinqT2042

        ' This must run before RemoveAll, since it sums the user's own 9936 balances that are
        ' about to be removed. In the reverse order the user part would always be 0.
        mdec9936 = Calc9936(lstData)

        'remove user object for 9936
        lstData.RemoveAll(Function(x) x.T2042Code = "9936")
        'add non-user code objects to data
        objNew = New clsLinqT2042
        ' Exactly one 9936 row replaces however many user rows existed, including none.
        CreateNonUserObject(objNew, 9936, mdec9936)
        lstData.Add(objNew)

        ' The 9937 and 9938 rows are added only for the cash method, and they are added even when
        ' their amounts are 0.
        If optCash.Checked Then
            objNew = New clsLinqT2042
            CreateNonUserObject(objNew, 9937, Calc9937)
            lstData.Add(objNew)

            objNew = New clsLinqT2042
            CreateNonUserObject(objNew, 9938, Calc9938)
            lstData.Add(objNew)
        End If
    End Sub

    ''' <summary>
    ''' The code is stored as text so it matches the string comparisons used elsewhere, such as the
    ''' "9936" filter.
    ''' </summary>
    Private Sub CreateNonUserObject(ByRef objNew As clsLinqT2042, ByVal intCode As Integer, ByVal decBalance As Decimal)
        With objNew
            .T2042Code = intCode.ToString
            .AccountType = "E"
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
            ' Any code other than the three handled ones gets an empty description.
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Calc9936 passes this letter to the depreciation total, so it must stay in step with the rate
    ''' chosen in GenerateReport.
    ''' </summary>
    Private Function GetRate() As String
        Dim strRate As String

        If optMaximum.Checked Then
            strRate = "M"
        ElseIf optUser.Checked Then
            strRate = "U"
        Else
            strRate = "N"
        End If

        Return strRate
    End Function

    ''' <summary>
    ''' Adds the user's own 9936 balance to the depreciation total for the chosen rate. With no user
    ''' 9936 row the user part is 0. With several rows their balances are added. Example: a user
    ''' balance of 500 and depreciation of 1,200 give 1,700.
    ''' </summary>
    Private Function Calc9936(ByVal lstData As List(Of clsLinqT2042)) As Decimal
        Dim dec3860 As Decimal = 0
        Dim decAmort As Decimal = 0

        'get user data value for 9936
        dec3860 = (From a As clsLinqT2042 In lstData
                   Where a.T2042Code = "9936"
                   Select a.Balance).Sum

        'build depreciation line

        decAmort = dec3860 + utlRptLinq.GetDepreciationExpenseTotal(GetRate, mobjFiscalYear.FiscalYearID)

        Return decAmort
    End Function

    ''' <summary>
    ''' Returns the Decimal default of 0 when there is no previous fiscal year or no adjustment
    ''' record for it. Otherwise it returns that year's mandatory amount; for example, a prior-year
    ''' record of 250 gives a 9937 row of 250.
    ''' </summary>
    Private Function Calc9937() As Decimal
        'Get mandatory inventory adjustment from prior year record

        Dim objPrevYear As clsGXFiscalYears
        Dim objAdjust As clsGXOptionalMandatoryInventoryAdjustments


        objPrevYear = mgrGXFiscalYears.GetPreviousFiscalYear(mobjFiscalYear)
        If objPrevYear IsNot Nothing Then

            Calc9937 = 0

            objAdjust = mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(objPrevYear.FiscalYearID)
            If objAdjust IsNot Nothing Then
                Calc9937 = objAdjust.MandatoryInventoryAdjustmentAmount
            End If
        End If

    End Function

    ''' <summary>
    ''' Same lookup as Calc9937, but it returns the optional amount. With no previous year or no
    ''' record, the result is 0.
    ''' </summary>
    Private Function Calc9938() As Decimal
        'Get optional inventory adjustment from prior year record

        Dim objPrevYear As clsGXFiscalYears

        Dim objAdjust As clsGXOptionalMandatoryInventoryAdjustments


        objPrevYear = mgrGXFiscalYears.GetPreviousFiscalYear(mobjFiscalYear)
        If objPrevYear IsNot Nothing Then

            Calc9938 = 0

            objAdjust = mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(objPrevYear.FiscalYearID)
            If objAdjust IsNot Nothing Then
                Calc9938 = objAdjust.OptionalInventoryAdjustmentAmount
            End If
        End If
    End Function

    ''' <summary>
    ''' Captions come from the message table, and InitializeReport calls this before setting up the
    ''' year combo.
    ''' </summary>
    Private Sub SetGUIStrings()
        Me.grpDepreciation.Text = utlMsg.GetString(-1316585564, "", "", "")
        Me.optNone.Text = utlMsg.GetString(978078402, "", "", "")
        Me.optMaximum.Text = utlMsg.GetString(-1481198582, "", "", "")
        Me.optUser.Text = utlMsg.GetString(-151479569, "", "", "")
        Me.grpAcctMethod.Text = utlMsg.GetString(627457293, "", "", "")
        Me.optAccrual.Text = utlMsg.GetString(1489059186, "", "", "")
        Me.optCash.Text = utlMsg.GetString(1899005854, "", "", "")
        Me.lblYear.Text = utlMsg.GetString(1996995240, "", "", "")
    End Sub

End Class
