Imports System.ComponentModel
Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic



''' <summary>
''' Manages the generation of the Employee YTD report.
''' </summary>
Friend Class frmEmployeeYearToDateRptDlg
    Inherits agxReportForm

#Region "Variables"
    ''' <summary>
    ''' List of employee status selected by the user.
    ''' </summary>
    Private mlstStatus As New List(Of String)

    ''' <summary>
    ''' String value of employee tags selected by the user.
    ''' </summary>
    Private mstrFilterTags As String = String.Empty

    ''' <summary>
    ''' String value of employee number selected by the user.
    ''' </summary>
    Private mstrFilterEmployeeNumber As String = String.Empty

    ''' <summary>
    ''' Integer value of the year selected by the user.
    ''' </summary>
    Private mintYear As Integer = Nothing
#End Region

#Region "Public Interface"

    ''' <summary>
    ''' Initializes the report dialog for the user.
    ''' </summary>
    ''' <returns>True=Success; False=Failure</returns>
    Public Overrides Function InitializeReport() As Boolean
        Try
            ' set default values on the form
            SetGUIStrings()
            ' Setting chkActive here raises its CheckedChanged handler, which resets the employee
            ' filter to All.
            SetControls()

        Catch excError As Exception
            ' Any error while setting up the dialog is recorded and False is returned, so the
            ' caller can tell that the dialog is not ready.
            glbError.SetError(excError, -1, "", "", "")

            Return False
        End Try

        ' return success
        Return True

    End Function

    ''' <summary>
    ''' Sets the initial values for the report dialog.
    ''' </summary>
    Private Sub SetControls()
        'ComboBox display the year that user wants the report to run for.
        cboYear.AESetup(mgrGXFiscalYears.GetPayrollYearsAsListItems, mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.FiscalYearEnd.Year)

        'We set the active checkbox to check because we want user to work on active employee by default.
        chkActive.Checked = True

    End Sub

    ''' <summary>
    ''' Handles the data retrieval and report formatting for the Employee YTD report
    ''' </summary>
    ''' <returns>True=Success; False=Failure</returns>
    Public Overrides Function Generate() As Boolean
        ' Quiet Flag is set to False
        'And the Employee ID will be empty because we didnt get the parameters from employee maintenance.
        Return GenerateReport(False, "")

    End Function

    ''' <summary>
    ''' Handles the data retrieval and report formatting for the Employee YTD report
    ''' </summary>
    ''' <returns>True=Success; False=Failure</returns>
    Private Function GenerateReport(ByVal blnQuietFlag As Boolean, Optional ByVal strEmployeeID As String = "") As Boolean
        ' The report object is created before validation, so a failed parameter check or an empty
        ' result discards it unused.
        Dim rptResults As New rptEmployeeYearToDate
        'When blnQuietFlag is False, we use the user's selection on the form as the report parameters.

        If blnQuietFlag = False Then
            If GetReportParameters() = False Then
                Return False
            End If
        End If

        'It will be empty here, unless we get the one employee ID from the employee maintenance.
        If Not strEmployeeID = "" Then
            ' This runs after GetReportParameters, so an employee ID passed in replaces any tag,
            ' number or name filter read from the form.
            mstrFilterEmployeeNumber = strEmployeeID
        End If

        'get the reporting data
        Dim lstData As List(Of clsLinqEmployeeYTD) = utlRptLinq.GetReportData_EmployeeYTD(mintYear,
                                                                                              mlstStatus,
                                                                                              mstrFilterTags,
                                                                                              mstrFilterEmployeeNumber)
        'build the detail level data table
        Dim dtbResults As DataTable = BuildDetailReportDataTable(mintYear, lstData)

        'Validate the data table actually has entries.
        If dtbResults.Rows.Count <= 0 Then
            ' With no rows the message is shown and False is returned; the viewer keeps whatever
            ' it showed before.
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If

        'Assign datasource,Report Year and the name of report.
        rptResults.DataSource = dtbResults
        rptResults.ReportYear = Me.mintYear.ToString + " - " +
                                utlMsg.GetString(-6201352, "", "", "")
        mfrmReportViewer.SetActiveReport(rptResults, utlMsg.GetString(-1428700882, "", "", ""))
        ' Success is whether the viewer ends up with content, not merely that a report was
        ' assigned.
        Return mfrmReportViewer.HasContent

    End Function

    ''' <summary>
    ''' Validates the report parameters and obtains parameter values from the form.
    ''' </summary>
    ''' <returns>Returns TRUE if Successful and FALSE if error</returns>
    ''' <remarks>This function will display the appropriate error message for invalid report parameters</remarks>
    Public Function GetReportParameters() As Boolean

        'Verify that the user has made a selection for each parameter.
        'Clear existing parameters values from previous report generation. 
        ' We remove the previous status, tags, employees, and years from the list as well. 
        mlstStatus.Clear()
        ' Both the tag filter and the employee-number filter are passed to the query, so both are
        ' reset here to keep a filter from an earlier run from carrying over.
        mstrFilterTags = String.Empty
        mstrFilterEmployeeNumber = String.Empty
        mintYear = Nothing

        'We check the user's selection and add his or her choice to the list. 
        If chkActive.Checked = True Then
            mlstStatus.Add("A")
        End If

        If chkLeave.Checked = True Then
            mlstStatus.Add("L")
        End If

        If chkTerminated.Checked = True Then
            mlstStatus.Add("T")
        End If

        'This section validate the status that user selects.
        If mlstStatus.Count = 0 Then
            glbCulture.SetCultureNormal()
            utlMsg.ShowErrorMessage(2110858069, "", "")
            ' At least one status is required; with none checked the report is not built.
            Return False
        End If

        'This section validate the employees that user selects.
        If optTag.Checked Then
            mstrFilterTags = cboTag.AEValue
        ElseIf optEmployeeNumber.Checked Then
            mstrFilterEmployeeNumber = cboEmployeeNumber.AEValue
        ElseIf optName.Checked Then
            ' The Name option fills the same employee-number filter as the Number option, so the
            ' name list's value must be in the same form as an employee number.
            mstrFilterEmployeeNumber = cboName.AEValue
        End If

        'saving the selection of the year in report parameters
        mintYear = cboYear.AEValue

        Return True

    End Function

#End Region

#Region "Private Interface"

    ''' <summary>
    ''' Builds the data source for the Employee YTD detail report section.
    ''' </summary>
    ''' <param name="intYear"></param>
    ''' <param name="lstData"></param>
    ''' <returns></returns>
    Public Function BuildDetailReportDataTable(intYear As Integer, lstData As List(Of clsLinqEmployeeYTD)) As DataTable

        'We get the data from yearly totals by employee ID and year that we are interested. 
        Dim dictTotals As Dictionary(Of String, clsGXPayrollYTD) = mgrGXPayrollYTD.GetPayrollBalancesEmployeeDictionary(intYear, True)

        'We get the maximum amount of the yearly CPP contribution for each employee, if the year is eligible.
        'If the year is not eligible there is no maximum.
        Dim dcmCPPContribMax As Decimal = CDec(IIf(intYear >= 2024,
                                                   mgrCRA.GetCPPContribMax(intYear),
                                                   Decimal.MaxValue))

        'We get the maximum amount of the yearly QPP contribution for each employee, if the year is eligible.
        'If the year is not eligible there is no maximum.
        Dim dcmQPPContribMax As Decimal = CDec(IIf(intYear >= 2024,
                                                   mgrCRA.GetQPPContribMax(intYear),
                                                   Decimal.MaxValue))

        'setup the data table to hold results
        Dim blnFirstPay As Boolean
        ' The empty start value makes the first record open a new employee block, unless its
        ' EmployeeID is itself empty.
        Dim strCurrentEmployeeId As String = ""
        Dim strType As String
        Dim dtrRow As DataRow = Nothing
        Dim dtbResults As New DataTable
        With dtbResults.Columns
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.EmployeeNumber.ToString, GetType(String)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.Name.ToString, GetType(String)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.Status.ToString, GetType(String)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.AccruedVacationPay.ToString, GetType(Decimal)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.AccruedAdvances.ToString, GetType(Decimal)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.PayDesc.ToString, GetType(String)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.PayQty.ToString, GetType(Decimal)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.PayYTD.ToString, GetType(Decimal)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.BenDesc.ToString, GetType(String)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.BenefitIsTaxable.ToString, GetType(String)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.BenYTD.ToString, GetType(Decimal)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.BenYTDCash.ToString, GetType(Decimal)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.DedDesc.ToString, GetType(String)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.DedYTD.ToString, GetType(Decimal)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.RevDesc.ToString, GetType(String)))
            .Add(New DataColumn(clsLinqEmployeeYTD.menmCols.RevYTD.ToString, GetType(Decimal)))
        End With

        'row counters
        Dim lngPayRowCount As Integer = 0
        Dim lngBenRowCount As Integer = 0
        Dim lngDedRowCount As Integer = 0
        Dim lngRevRowCount As Integer = 0
        ' Index of the current employee's first row in dtbResults; each detail type's row is found
        ' at this offset plus its own counter minus one.
        Dim lngEmpRowCount As Integer = 0
        ' Number of rows in the current employee's block, which equals the largest of the four
        ' detail counters.
        Dim lngRowCount As Integer = 0

        'process the data
        For Each record In lstData

            'This block runs only when a new employee ID is read.
            If Not strCurrentEmployeeId = record.EmployeeID Then
                'increments the starting point for the totals for a new employee
                lngEmpRowCount = lngEmpRowCount + lngRowCount

                'Initialization of a row object
                dtrRow = dtbResults.NewRow()

                'The boolean is True means this is the first row of the employee. 
                blnFirstPay = True
                ' The previous employee's row count has just been added to the start offset, so
                ' the new block starts with the single row created here.
                lngRowCount = 1

                'Change the Current Employee ID to the New employee ID. 
                strCurrentEmployeeId = record.EmployeeID

                'Add a new row for a new employee. 
                dtbResults.Rows.Add(dtrRow)

                'Initialization for Pay ,Benefit,Deduction, and Revenue Totals. 
                lngPayRowCount = 0
                ' Pays, benefits, deductions and revenues sit side by side in their own columns,
                ' each counted from the top of the employee's block. For example, 3 pay types, 1
                ' benefit and 2 deductions give a 3-row block, and the next employee starts 3 rows
                ' further on.
                lngBenRowCount = 0
                lngDedRowCount = 0
                lngRevRowCount = 0

            End If

            'Determine type of data being read in
            Select Case record.DetailType

                Case "P" 'Payroll data
                    lngPayRowCount = lngPayRowCount + 1
                ' Vacation shares the pay counter, so it takes the next row of the pay columns.
                Case "V" 'vacation data
                    lngPayRowCount = lngPayRowCount + 1
                Case "B" 'benefit data
                    lngBenRowCount = lngBenRowCount + 1
                ' This split must match the revenue test further down, otherwise the counter and
                ' the row it indexes would refer to different columns.
                Case "D" 'deduction and revenue data
                    Dim strDedID As String = record.DeductionID
                    If record.DeductionType = "N" Then
                        lngDedRowCount = lngDedRowCount + 1
                    Else
                        lngRevRowCount = lngRevRowCount + 1
                    End If

            End Select

            strType = record.DetailType

            'Add a new row when any of the detail types needs more rows than the employee currently has.
            If lngPayRowCount > lngRowCount Or lngBenRowCount > lngRowCount Or lngDedRowCount > lngRowCount Or lngRevRowCount > lngRowCount Then
                ' Each record raises only one counter by one, so at most one row is appended per
                ' record. The new row lands inside the current block only if lstData keeps each
                ' employee's records together; a later record for an earlier employee would open a
                ' second block.
                dtrRow = dtbResults.NewRow
                'Add the rows to the data table
                blnFirstPay = True
                ' The block grows by exactly one row, so lngRowCount again equals the largest
                ' counter.
                lngRowCount = lngRowCount + 1
                dtbResults.Rows.Add(dtrRow)
            End If

            'Assign all the data from reader to the data rows by columns. 
            dtrRow(clsLinqEmployeeYTD.menmCols.Name.ToString) = record.Name
            ' These columns are written to whichever row dtrRow points at now, the newly created
            ' row or the row the previous record filled.
            dtrRow(clsLinqEmployeeYTD.menmCols.Status.ToString) = record.Status
            dtrRow(clsLinqEmployeeYTD.menmCols.AccruedAdvances.ToString) = record.AccruedAdvances
            dtrRow(clsLinqEmployeeYTD.menmCols.AccruedVacationPay.ToString) = record.AccruedVacationPay
            ' Only a freshly created row receives the employee number here.
            If blnFirstPay Then
                dtrRow(clsLinqEmployeeYTD.menmCols.EmployeeNumber.ToString) = record.EmployeeNumber
                strCurrentEmployeeId = record.EmployeeID
            End If

            Select Case strType

                Case "B" 'This block will collect the benefit data.
                    ' The index is the employee's first row plus the benefit counter minus one, so
                    ' each benefit fills the next row of the benefit columns.
                    dtrRow = dtbResults.Rows(lngEmpRowCount + lngBenRowCount - 1)
                    Dim strBenID As String = record.BenefitID
                    dtrRow(clsLinqEmployeeYTD.menmCols.BenDesc.ToString) = record.BenefitDescription
                    dtrRow(clsLinqEmployeeYTD.menmCols.BenefitIsTaxable.ToString) = record.BenefitIsTaxable
                    ' dictTotals holds the year's balances per employee; an employee ID missing
                    ' from it makes the dictionary indexer throw KeyNotFoundException.
                    dtrRow(clsLinqEmployeeYTD.menmCols.BenYTD.ToString) = dictTotals(record.EmployeeID).Item(record.BenefitID).Amount
                    dtrRow(clsLinqEmployeeYTD.menmCols.BenYTDCash.ToString) = dictTotals(record.EmployeeID).Item(record.BenefitID).CashBenefitAmount

                Case "D" 'This Section will collect the deduction data including revenues.
                    Dim strDedID As String = record.DeductionID
                    Dim deductionIsRevenue As Boolean

                    ' Only type "N" counts as a deduction; every other type, including the pension
                    ' types, goes to the revenue columns.
                    If record.DeductionType = "N" Then
                        deductionIsRevenue = False
                    Else
                        deductionIsRevenue = True
                    End If

                    If deductionIsRevenue Then
                        dtrRow = dtbResults.Rows(lngEmpRowCount + lngRevRowCount - 1)
                        dtrRow(clsLinqEmployeeYTD.menmCols.RevDesc.ToString) = record.DeductionDescription

                        Select Case record.DeductionType
                            ' The CPP row shows the total capped at the yearly maximum. Before
                            ' 2024 the cap is Decimal.MaxValue, so the full total is shown.
                            Case "C"
                                'deduction is CPP
                                dtrRow(clsLinqEmployeeYTD.menmCols.RevYTD.ToString) = Math.Min(dictTotals(record.EmployeeID).Item(record.DeductionID).Amount,
                                                                                               dcmCPPContribMax)
                            Case "CPP2"
                                'deduction is CPP2
                                dtrRow(clsLinqEmployeeYTD.menmCols.RevDesc.ToString) = String.Concat(mgrGXStatic.StText(mgrGXStatic.genmSStatic.CRASource,
                                                                                                                        "C"),
                                                                                                     " 2")
                                ' The CPP2 row shows only the part of the total above the CPP
                                ' maximum, floored at zero. With a cap of 3,500 and a total of
                                ' 4,000, CPP shows 3,500 and CPP2 shows 500. Before 2024 the
                                ' uncapped maximum makes this zero.
                                dtrRow(clsLinqEmployeeYTD.menmCols.RevYTD.ToString) = Math.Max(Decimal.Subtract(dictTotals(record.EmployeeID).Item(record.DeductionID).Amount,
                                                                                                                dcmCPPContribMax),
                                                                                               Decimal.Zero)
                            Case "D"
                                'deduction is QPP
                                dtrRow(clsLinqEmployeeYTD.menmCols.RevYTD.ToString) = Math.Min(dictTotals(record.EmployeeID).Item(record.DeductionID).Amount,
                                                                                               dcmQPPContribMax)
                            Case "QPP2"
                                'deduction is QPP2
                                dtrRow(clsLinqEmployeeYTD.menmCols.RevDesc.ToString) = String.Concat(mgrGXStatic.StText(mgrGXStatic.genmSStatic.CRASource,
                                                                                                                        "D"),
                                                                                                     " 2")
                                ' This is the same split as CPP2, using the QPP maximum.
                                dtrRow(clsLinqEmployeeYTD.menmCols.RevYTD.ToString) = Math.Max(Decimal.Subtract(dictTotals(record.EmployeeID).Item(record.DeductionID).Amount,
                                                                                                                dcmQPPContribMax),
                                                                                               Decimal.Zero)
                            Case Else
                                'deduction is not CPP, CPP2, QPP, or QPP2
                                dtrRow(clsLinqEmployeeYTD.menmCols.RevYTD.ToString) = dictTotals(record.EmployeeID).Item(record.DeductionID).Amount
                        End Select
                    Else
                        'Assign all the data from reader to the deduction data rows by columns. 
                        dtrRow = dtbResults.Rows(lngEmpRowCount + lngDedRowCount - 1)
                        dtrRow(clsLinqEmployeeYTD.menmCols.DedDesc.ToString) = record.DeductionDescription
                        dtrRow(clsLinqEmployeeYTD.menmCols.DedYTD.ToString) = dictTotals(record.EmployeeID).Item(record.DeductionID).Amount
                    End If

                Case "P" 'This section will collect the Payroll data.
                    dtrRow = dtbResults.Rows(lngEmpRowCount + lngPayRowCount - 1)
                    Dim strPayID As String = record.PayTypeID
                    dtrRow(clsLinqEmployeeYTD.menmCols.PayDesc.ToString) = record.PayTypeDescription
                    dtrRow(clsLinqEmployeeYTD.menmCols.PayQty.ToString) = dictTotals(record.EmployeeID).Item(record.PayTypeID).Quantity
                    dtrRow(clsLinqEmployeeYTD.menmCols.PayYTD.ToString) = dictTotals(record.EmployeeID).Item(record.PayTypeID).Amount

                Case "V" 'This block will collect the Vacation data and assign the value to the report.

                    dtrRow = dtbResults.Rows(lngEmpRowCount + lngPayRowCount - 1)
                    ' Vacation has a fixed description and reads its totals under the fixed key
                    ' "V", not under an ID taken from the record.
                    dtrRow(clsLinqEmployeeYTD.menmCols.PayDesc.ToString) = utlMsg.GetString(-1413055071, "", "", "")
                    dtrRow(clsLinqEmployeeYTD.menmCols.PayQty.ToString) = dictTotals(record.EmployeeID).Item("V").Quantity
                    dtrRow(clsLinqEmployeeYTD.menmCols.PayYTD.ToString) = dictTotals(record.EmployeeID).Item("V").Amount

            End Select

            If blnFirstPay Then
                ' Clearing the flag keeps later records written to this row from writing the
                ' employee number again.
                blnFirstPay = False
            End If

        Next

        ' Rows follow the order of lstData; no sorting is done here.
        Return dtbResults

    End Function


    ''' <summary>
    ''' Handles the selecting specific employee status for an employee report
    ''' </summary>
    Private Sub HandleEmployeeStatusEvent()
        'Updates the drop down list depending on the user's selection of active, leave, and/or terminated status.
        If optTag.Checked Then
            ' Only the list that is currently shown is refreshed to match the new status choice.
            UpdateTags()
        End If
        If optEmployeeNumber.Checked Then
            UpdateNumbers()
        End If
        If optName.Checked Then
            UpdateNames()
        End If

        'Once the user changes the status, we reset the employee list to All.
        optAllEmployees.Checked = True
    End Sub

    ''' <summary>
    ''' Populates the Tags combo box depending on the current status selections
    ''' </summary>
    Private Sub UpdateTags()

        cboTag.AESetup(mgrGXEmployees.GetEmployeeTagsAsListItems(chkActive.Checked, chkLeave.Checked, chkTerminated.Checked),
                       True)

        If cboTag.AECount() = 0 Then
            'No employees in this category
            utlMsg.ShowInformation(761494825, "", "")
            ' With no match, the All option is checked, so the empty list is hidden and no filter
            ' from it is read.
            optAllEmployees.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Populates the employee numbers combobox depending on the current status selections
    ''' </summary>
    Private Function UpdateNumbers() As Boolean

        cboEmployeeNumber.AESetup(mgrGXEmployees.GetEmployeeNumbersAsListItems(chkActive.Checked, chkLeave.Checked, chkTerminated.Checked),
                               True)

        If cboEmployeeNumber.AECount() = 0 Then
            'No employees in this category
            utlMsg.ShowInformation(1796753848, "", "")
            optAllEmployees.Checked = True
        End If

    End Function

    ''' <summary>
    ''' Populates the employee names combobox depending on the current status selections
    ''' </summary>
    Private Function UpdateNames() As Boolean

        'employee names
        cboName.AESetup(mgrGXEmployees.GetEmployeeNamesAsListItems(chkActive.Checked, chkLeave.Checked, chkTerminated.Checked),
                               True)

        If cboName.AECount() = 0 Then
            'No employees in this category
            utlMsg.ShowInformation(-2014442905, "", "")
            optAllEmployees.Checked = True
        End If

    End Function

    ''' <summary>
    ''' Runs the report quietly for the given employee and status in the current fiscal year.
    ''' </summary>
    Public Sub ShowReportQuiet(strEmployeeID As String, status As String)

        'change cursor to WaitCursor
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        'Add a employee status into the list of status
        mlstStatus.Add(status)
        ' Quiet mode always reports on the current fiscal year end's year and ignores cboYear.
        mintYear = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearEnd.Year

        ' The quiet flag skips reading and validating the form, so the status and year set just
        ' above are used as they are, and the result is ignored.
        GenerateReport(True, strEmployeeID)

    End Sub

    ''' <summary>
    ''' Sets the display text for all localizable elements of the report dialog.
    ''' </summary>
    Private Sub SetGUIStrings()
        'Employee Status group
        grpStatus.Text = utlMsg.GetString(419869222, "", "", "")
        chkActive.Text = utlMsg.GetString(-1494719237, "", "", "")
        chkLeave.Text = utlMsg.GetString(-969234810, "", "", "")
        chkTerminated.Text = utlMsg.GetString(-384408006, "", "", "")

        grpYear.Text = utlMsg.GetString(-646362215, "", "", "")

        'Employee drop down box 
        grpEmployees.Text = utlMsg.GetString(-1503960545, "", "", "")
        optAllEmployees.Text = utlMsg.GetString(-279684303, "", "", "")
        optTag.Text = utlMsg.GetString(480088918, "", "", "")
        optEmployeeNumber.Text = utlMsg.GetString(85103483, "", "", "")
        optName.Text = utlMsg.GetString(448429995, "", "", "")

        lblYear.Text = utlMsg.GetString(650876256, "", "", "")

    End Sub

    ''' <summary>
    ''' The user selects the Active checkbox, it's handled by this method.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
        'Called when the user changes the Active status option
        'We then call the the HandleEmployeeStatusEvent() method that will updates the employee list. 
        HandleEmployeeStatusEvent()
    End Sub

    ''' <summary>
    ''' The user selects the Leave checkbox, it's handled by this method.
    ''' </summary>
    Private Sub chkLeave_CheckedChanged(sender As Object, e As EventArgs) Handles chkLeave.CheckedChanged
        'Called when the user changes the Leave status option
        'We then call the the HandleEmployeeStatusEvent() method that will updates the employee list. 
        HandleEmployeeStatusEvent()
    End Sub

    ''' <summary>
    ''' The user selects the Terminated checkbox, it's handled by this method.
    ''' </summary>
    Private Sub chkTerminated_CheckedChanged(sender As Object, e As EventArgs) Handles chkTerminated.CheckedChanged
        'Called when the user changes the Terminated status option
        'We then call the the HandleEmployeeStatusEvent() method that will updates the employee list. 
        HandleEmployeeStatusEvent()
    End Sub

    ''' <summary>
    ''' The user selects the All radio button, it's handled by this method.
    ''' </summary>
    Private Sub optAllEmployees_CheckedChanged(sender As Object, e As EventArgs) Handles optAllEmployees.CheckedChanged
        'selecting all employees of a specified status
        cboTag.Visible = False
        ' This handler does not test Checked, so it hides all three filter boxes whenever the All
        ' option changes state.
        cboEmployeeNumber.Visible = False
        cboName.Visible = False
    End Sub

    ''' <summary>
    ''' The user selects the Tag radio button, it's handled by this method.
    ''' </summary>
    Private Sub optTag_CheckedChanged(sender As Object, e As EventArgs) Handles optTag.CheckedChanged
        'selecting employees by tag
        If optTag.Checked Then
            ' The list is rebuilt every time this option is chosen, so it reflects the status
            ' boxes checked at that moment.
            cboTag.Visible = True
            cboEmployeeNumber.Visible = False
            cboName.Visible = False

            'Updating the employees by select tags 
            UpdateTags()
        End If
    End Sub

    ''' <summary>
    ''' The user selects the Number radio button, it's handled by this method.
    ''' </summary>
    Private Sub optEmployeeNumber_CheckedChanged(sender As Object, e As EventArgs) Handles optEmployeeNumber.CheckedChanged
        'selecting employees by employee number
        If optEmployeeNumber.Checked Then
            cboTag.Visible = False
            cboEmployeeNumber.Visible = True
            cboName.Visible = False

            'updating employees by selected employee number 
            UpdateNumbers()
        End If
    End Sub

    ''' <summary>
    ''' The user selects the Name radio button, it's handled by this method.
    ''' </summary>
    Private Sub optName_CheckedChanged(sender As Object, e As EventArgs) Handles optName.CheckedChanged
        'selecting employees by Employee Name
        If optName.Checked Then
            cboTag.Visible = False
            cboEmployeeNumber.Visible = False
            cboName.Visible = True

            'updating employees by selected Employee Name 
            UpdateNames()
        End If
    End Sub

#End Region

End Class
