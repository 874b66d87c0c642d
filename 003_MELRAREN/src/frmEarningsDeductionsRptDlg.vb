''' <summary>
''' Collects employee-status, employee and date filters, and turns earnings and deduction records
''' into a report in either summary or detail layout, on paper or in a grid. Generate and
''' GenerateGrid both call GetReportParameters first, which copies the form's controls into the
''' member fields. They then fetch the same record list from utlRptLinq and convert it to a
''' DataTable: one row of running totals per cheque for the summary, or a block of side-by-side rows
''' per cheque for the detail. An empty table shows a message and returns False. Otherwise the table
''' is bound to a report object or grid and handed to mfrmReportViewer, whose HasContent becomes the
''' result. The checkbox and option-button handlers keep the employee combo boxes filled and visible
''' to match the selected statuses and filter mode.
''' </summary>
Friend Class frmEarningsDeductionsRptDlg
    Inherits agxReportForm

#Region " Member Variables "

    ''' <summary>
    ''' Filter state shared by both report paths. GetReportParameters resets and refills all six
    ''' fields on every run, and both generate paths pass them unchanged to the data query.
    ''' mlstStatus holds the codes A, L and T for the checked status boxes.
    ''' </summary>
    Dim mlstStatus As New List(Of String)
    Dim mstrFilterTags As String
    Dim mstrFilterEmployeeNumber As String
    ''' <summary>
    ''' Both dates stay at cndtEmptyDate until the first GetReportParameters call copies the range
    ''' control into them.
    ''' </summary>
    Dim mdteStartDate As Date = cndtEmptyDate
    Dim mdteEndDate As Date = cndtEmptyDate
    Dim mblnIsPayPeriodDateRange As Boolean = False

#End Region

#Region " Initialization "

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns both style flags combined with Or; Generate produces the paper output and
    ''' GenerateGrid the grid output.
    ''' </summary>
    Public Overrides ReadOnly Property Style() As MELRAREN.agxReportForm.ReportStyle
        Get
            Return MELRAREN.agxReportForm.ReportStyle.Paper Or MELRAREN.agxReportForm.ReportStyle.Grid
        End Get
    End Property

    ''' <summary>
    ''' Captions are set before control defaults. Any exception is recorded in glbError and reported
    ''' as False instead of propagating.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean

        Try
            Call SetGUIStrings()
            Call SetControls()

        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True

    End Function

    Private Sub SetControls()

        ' When the box starts unchecked, this assignment raises chkActive_CheckedChanged, so
        ' initialization also runs HandleEmployeeStatusEvent, selecting All employees and the
        ' cheque-date option.
        chkActive.Checked = True

    End Sub

#End Region

#Region "Report Generation"

    Public Overrides Function Generate() As Boolean

        ' Guards against an empty status selection. This branch has no Return, so after the
        ' message the function yields the default False. GetReportParameters repeats the same
        ' check for callers that bypass Generate.
        If Not (chkActive.Checked) And Not (chkLeave.Checked) And Not (chkTerminated.Checked) Then
            Call utlMsg.ShowErrorMessage(2110858069)
        ElseIf optSummary.Checked Then
            Return Me.GenerateSummaryReport()
        Else
            Return Me.GenerateDetailReportAR()
        End If

    End Function

    Public Overrides Function GenerateGrid() As Boolean
        ' The grid always uses the summary layout, whichever report type option is selected.
        Return Me.GenerateSummaryReport(True)
    End Function

    Public Function GenerateSummaryReport(Optional ByVal blnGrid As Boolean = False) As Boolean
        Dim lstData As List(Of clsLinqEarningsAndDeductions)
        ' Starts as Nothing; BuildSummaryReportDataTable takes it ByRef and replaces it with the
        ' custom deduction tag column names, which the grid filler receives alongside the table.
        Dim lstCustom As List(Of String) = Nothing

        ' Must run first, because it refreshes the member filter fields that the query below
        ' reads.
        If Not Me.GetReportParameters() Then Return False

        lstData = utlRptLinq.GetReportData_EarningsAndDeductions_Detail(mdteStartDate, mdteEndDate, mblnIsPayPeriodDateRange, mlstStatus, mstrFilterTags, mstrFilterEmployeeNumber, mgrGXPreferences.Settings.ShowReversed)

        Dim dt As DataTable = Me.BuildSummaryReportDataTable(lstData, lstCustom)

        ' No cheques matched the filters, so the message is shown and failure is reported without
        ' touching the viewer.
        If dt.Rows.Count <= 0 Then
            Call utlMsg.ShowMessage(-9501905)
            Return False

        ElseIf blnGrid Then
            Call Me.mfrmReportViewer.SetGridReport(utlRptGrids.FillGridEarningsAndDeductions(dt, lstCustom))
        Else
            Call Me.GenerateSummaryReportAR(dt)
        End If

        ' Success depends on whether the viewer actually received content, not only on the table
        ' having rows.
        Return Me.mfrmReportViewer.HasContent

    End Function

    Private Sub GenerateSummaryReportAR(ByVal dt As DataTable)
        'Create the report object
        Dim rpt As New rptEarningsDeductionsSummary 'Report object
        rpt.DataSource = dt   ' Attach the datatable to the AR report

        ' The report header shows the same date range that filtered the data.
        rpt.AsAtDate = utlReport.DateRange(mdteStartDate, mdteEndDate)
        Call Me.mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(-38840654)) 'Report

    End Sub

    ''' <summary>
    ''' Follows the same flow as GenerateSummaryReport, but is paper only and uses the side-by-side
    ''' layout from BuildDetailReportDataTable.
    ''' </summary>
    Public Function GenerateDetailReportAR() As Boolean
        'Create the report object
        Dim rpt As New rptEarningsDeductionsDetails 'Report object

        If Not Me.GetReportParameters() Then Return False

        Dim lstData As List(Of clsLinqEarningsAndDeductions) = utlRptLinq.GetReportData_EarningsAndDeductions_Detail(mdteStartDate, mdteEndDate, mblnIsPayPeriodDateRange, mlstStatus, mstrFilterTags, mstrFilterEmployeeNumber, mgrGXPreferences.Settings.ShowReversed)
        Dim dt As DataTable = Me.BuildDetailReportDataTable(lstData)

        If dt.Rows.Count <= 0 Then
            Call utlMsg.ShowMessage(-9501905)
            Return False
        Else
            rpt.DataSource = dt   ' Attach the datatable to the AR report
            rpt.AsAtDate = utlReport.DateRange(mdteStartDate, mdteEndDate)
            Call Me.mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(-38840654)) 'Report
            Return Me.mfrmReportViewer.HasContent
        End If

    End Function

    Public Function GetReportParameters() As Boolean

        ' Everything is cleared first so that a filter or pay-period flag from an earlier run
        ' cannot carry over once its option is no longer selected.
        mlstStatus.Clear()
        mstrFilterTags = String.Empty
        mstrFilterEmployeeNumber = String.Empty
        mblnIsPayPeriodDateRange = False

        If chkActive.Checked Then mlstStatus.Add("A")
        If chkLeave.Checked Then mlstStatus.Add("L")
        If chkTerminated.Checked Then mlstStatus.Add("T")

        If mlstStatus.Count = 0 Then
            Call glbCulture.SetCultureNormal()
            utlMsg.ShowErrorMessage(2110858069)
            Return False
        End If

        ' At most one filter is set; with All employees selected, both filter strings stay empty.
        ' The number and name modes both fill mstrFilterEmployeeNumber, each from its own combo's
        ' AEValue.
        If optTag.Checked Then
            mstrFilterTags = cboTag.AEValue
        ElseIf optEmployeeNumber.Checked Then
            mstrFilterEmployeeNumber = cboEmployeeNumber.AEValue
        ElseIf optName.Checked Then
            mstrFilterEmployeeNumber = cboName.AEValue
        End If

        ' Passed to the query as True only when the pay-period option is chosen; otherwise it
        ' stays False and the cheque-date option applies.
        If optPayPeriod.Checked Then
            mblnIsPayPeriodDateRange = True
        End If

        mdteStartDate = Me.agxDateRange.agxDateFrom
        mdteEndDate = Me.agxDateRange.agxDateTo

        Return True

    End Function

#Region "Detail DataTables"

    ''' <summary>
    ''' Lays out each cheque as a block of rows in which pay lines (P and V), cash benefits,
    ''' non-cash benefits, N deductions and other deductions each fill their own columns from the
    ''' block's first row downward, so the block is as tall as its longest category. Records of one
    ''' cheque must be adjacent in lstData, because a change of PayChequeID from the previous record
    ''' is what opens a new block.
    ''' </summary>
    Public Function BuildDetailReportDataTable(ByVal lstData As List(Of clsLinqEarningsAndDeductions)) As DataTable
        Dim dt As New DataTable()
        Dim str As String = ""
        Dim dr As DataRow = Nothing
        Dim strType As String
        Dim iPayType As Integer
        Dim iBenefit As Integer
        Dim iNonCashBenefit As Integer
        Dim iDeduction As Integer
        Dim iReverse As Integer

        'Create the data table structure----------------------------------------
        With dt.Columns
            .Add(clsLinqEarningsAndDeductions.menmCols.EmployeeNumber.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.FirstName.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.LastName.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.Status.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.PayChequeID.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.ChequeNumber.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.PayPeriodEndDate.ToString, GetType(String))
            ' ChequeDate is kept as a Date here, whereas the summary table stores it as formatted
            ' text.
            .Add(clsLinqEarningsAndDeductions.menmCols.ChequeDate.ToString, GetType(Date))

            .Add(clsLinqEarningsAndDeductions.menmCols.PayTypeDescription.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.PayTypeQuantity.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.PayTypeAmount.ToString, GetType(Decimal))

            .Add(clsLinqEarningsAndDeductions.menmCols.BenefitDescription.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.BenefitAmount.ToString, GetType(Decimal))

            .Add(clsLinqEarningsAndDeductions.menmCols.NonBenefitDescription.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.NonBenefitAmount.ToString, GetType(Decimal))

            .Add(clsLinqEarningsAndDeductions.menmCols.DeductionDescription.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.DeductionAmount.ToString, GetType(Decimal))

            .Add(clsLinqEarningsAndDeductions.menmCols.ReverseDescription.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.ReverseAmount.ToString, GetType(Decimal))
        End With


        'get the employees pension & benefit deduction according the lastest year of the whole data
        Dim intYearMax As Integer = If(lstData.Count > 0, lstData.Max(Function(x) x.ChequeDate.Year), 0)
        ' iDataRows is the table index of the current block's first row and iNextRow is the number
        ' of rows in that block so far. Each record lands at iDataRows plus its category counter
        ' minus one.
        Dim iDataRows As Integer = 0
        Dim iNextRow As Integer = 0
        Dim blnIsNewLine As Boolean
        ' Shown CPP and QPP amounts are capped per employee by the maximum contribution for the
        ' latest cheque year in the data. Before 2024 the cap is Decimal.MaxValue, so Math.Min
        ' below never trims. IIf evaluates both of its arguments, so the mgrCRA lookup runs even
        ' when its result is not used.
        Dim decCPPContribMax As Decimal = CType(IIf(intYearMax >= 2024, mgrCRA.GetCPPContribMax(intYearMax), Decimal.MaxValue), Decimal)
        Dim decQPPContribMax As Decimal = CType(IIf(intYearMax >= 2024, mgrCRA.GetQPPContribMax(intYearMax), Decimal.MaxValue), Decimal)

        Dim strLastEmplID As String = String.Empty
        Dim decCPPTempVal As Decimal = 0D
        Dim decQPPTempVal As Decimal = 0D
        Dim decCPPTempAmount As Decimal = 0D
        Dim decQPPTempAmount As Decimal = 0D

        'load the data to each line---------------------------------------------
        For Each rpt As clsLinqEarningsAndDeductions In lstData

            ' The remaining CPP and QPP allowances restart at the full cap whenever the employee
            ' changes, so the cap spans all of one employee's cheques in list order, not a single
            ' cheque.
            If rpt.EmployeeID <> strLastEmplID Then
                strLastEmplID = rpt.EmployeeID
                decCPPTempVal = decCPPContribMax
                decQPPTempVal = decQPPContribMax
            End If

            ' New cheque: adding the previous block's row count moves iDataRows to the start of
            ' the new block, one row is added and all category counters restart.
            If str <> rpt.PayChequeID Then
                iDataRows += iNextRow

                dr = dt.NewRow
                blnIsNewLine = True

                iNextRow = 1
                str = rpt.PayChequeID
                dt.Rows.Add(dr)

                iPayType = 0
                iBenefit = 0
                iNonCashBenefit = 0
                iDeduction = 0
                iReverse = 0
            End If

            ' The record is counted in its category first, so the counter becomes its 1-based row
            ' offset inside the block. V records share the pay-type counter with P, and any
            ' DeductionType other than N counts toward the reverse columns.
            Select Case rpt.DetailType
                Case "P"
                    iPayType += 1

                Case "V"
                    iPayType += 1

                Case "B"
                    If rpt.NonCashBenefit Then
                        iNonCashBenefit += 1
                    Else
                        iBenefit += 1
                    End If

                Case "D"
                    Dim strDeduction As String = rpt.DeductionID

                    If rpt.DeductionType <> "N" Then
                        iReverse += 1
                    Else
                        iDeduction += 1
                    End If
            End Select

            strType = rpt.DetailType

            ' One category has just outgrown the block, so one more row is appended. Counters rise
            ' by at most one per record, so a single extra row is always enough. Example: two P
            ' records, one B and three type-N D records use rows 0 and 1 for pay, row 0 for the
            ' benefit and rows 0, 1 and 2 for deductions, a block of three rows.
            If iPayType > iNextRow Or iNonCashBenefit > iNextRow Or iBenefit > iNextRow Or iDeduction > iNextRow Or iReverse > iNextRow Then
                dr = dt.NewRow
                blnIsNewLine = True
                iNextRow += 1
                dt.Rows.Add(dr)
            End If

            ' These go on the row dr currently references: the newly added row when one was
            ' created, otherwise the row the previous record was placed on.
            dr(clsLinqEarningsAndDeductions.menmCols.FirstName.ToString) = rpt.FirstName
            dr(clsLinqEarningsAndDeductions.menmCols.LastName.ToString) = rpt.LastName
            dr(clsLinqEarningsAndDeductions.menmCols.Status.ToString) = rpt.Status

            ' Cheque identity and dates are written only to rows created during this record. Every
            ' row of a block therefore carries them, including rows added by the overflow check.
            If blnIsNewLine Then
                dr(clsLinqEarningsAndDeductions.menmCols.EmployeeNumber.ToString) = rpt.EmployeeNumber

                dr(clsLinqEarningsAndDeductions.menmCols.PayChequeID.ToString) = rpt.PayChequeID
                dr(clsLinqEarningsAndDeductions.menmCols.ChequeNumber.ToString) = rpt.ChequeNumber
                Dim strEmplID As String = rpt.EmployeeID

                ' Pay period end is stored as preformatted text: day, abbreviated month,
                ' four-digit year.
                dr(clsLinqEarningsAndDeductions.menmCols.PayPeriodEndDate.ToString) = Format(rpt.PayPeriodEndDate, "dd MMM yyyy")
                dr(clsLinqEarningsAndDeductions.menmCols.ChequeDate.ToString) = rpt.ChequeDate
            End If

            Select Case strType
                Case "B"
                    Dim intBenefitID As String = rpt.BenefitID

                    If rpt.NonCashBenefit Then
                        ' Row index is the block start plus the category's 1-based counter minus
                        ' one; the same pattern is used for every category below.
                        dr = dt.Rows(iDataRows + iNonCashBenefit - 1)
                        dr(clsLinqEarningsAndDeductions.menmCols.NonBenefitDescription.ToString) = rpt.BenefitDescription
                        dr(clsLinqEarningsAndDeductions.menmCols.NonBenefitAmount.ToString) = rpt.Amount
                    Else
                        dr = dt.Rows(iDataRows + iBenefit - 1)
                        dr(clsLinqEarningsAndDeductions.menmCols.BenefitDescription.ToString) = rpt.BenefitDescription
                        dr(clsLinqEarningsAndDeductions.menmCols.BenefitAmount.ToString) = rpt.Amount
                    End If

                Case "D"
                    Dim strDeduction As String = rpt.DeductionID
                    Dim blnIsNonReversing As Boolean

                    ' Every DeductionType other than N goes to the Reverse description and amount
                    ' columns; N deductions go to the Deduction columns.
                    If rpt.DeductionType <> "N" Then
                        blnIsNonReversing = True
                    Else
                        blnIsNonReversing = False
                    End If

                    If blnIsNonReversing Then
                        dr = dt.Rows(iDataRows + iReverse - 1)
                        dr(clsLinqEarningsAndDeductions.menmCols.ReverseDescription.ToString) = rpt.DeductionDescription

                        Select Case rpt.DeductionType
                            Case "C"
                                ' The shown C amount is limited to the employee's remaining
                                ' allowance, which then shrinks by what was shown. Example: with a
                                ' cap of 100, a first C of 60 shows 60 and leaves 40; the next C
                                ' of 60 shows 40 and leaves 0.
                                decCPPTempAmount = Math.Min(rpt.Amount, decCPPTempVal)
                                dr(clsLinqEarningsAndDeductions.menmCols.ReverseAmount.ToString) = decCPPTempAmount
                                decCPPTempVal = decCPPTempVal - decCPPTempAmount

                            Case "CPP2"
                                ' CPP2 shows its own amount minus the capped C amount written
                                ' last, then clears that amount so a later CPP2 without a
                                ' preceding C subtracts nothing. Example: C of 150 capped to 100,
                                ' then CPP2 of 180, shows 80. This depends on the C record coming
                                ' before its CPP2 record in lstData.
                                Dim decCPPAdditional As Decimal = rpt.Amount - decCPPTempAmount

                                decCPPTempAmount = 0D
                                ' The description is rebuilt from the CRASource static text for C
                                ' with " 2" appended, replacing the record's own description
                                ' written above.
                                dr(clsLinqEarningsAndDeductions.menmCols.ReverseDescription.ToString) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.CRASource, "C") & " 2"
                                dr(clsLinqEarningsAndDeductions.menmCols.ReverseAmount.ToString) = decCPPAdditional

                            Case "D"
                                ' Same capping as type C, drawing on the separate QPP allowance.
                                decQPPTempAmount = Math.Min(rpt.Amount, decQPPTempVal)
                                dr(clsLinqEarningsAndDeductions.menmCols.ReverseAmount.ToString) = decQPPTempAmount
                                decQPPTempVal -= decQPPTempAmount

                            Case "QPP2"
                                ' Mirrors CPP2, subtracting the last capped D amount.
                                Dim decQPPAdditional As Decimal = rpt.Amount - decQPPTempAmount

                                decQPPTempAmount = 0D
                                dr(clsLinqEarningsAndDeductions.menmCols.ReverseDescription.ToString) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.CRASource, "D") & " 2"
                                dr(clsLinqEarningsAndDeductions.menmCols.ReverseAmount.ToString) = decQPPAdditional

                            ' Any other non-N type shows its full amount with no cap.
                            Case Else
                                dr(clsLinqEarningsAndDeductions.menmCols.ReverseAmount.ToString) = rpt.Amount

                        End Select
                    Else
                        dr = dt.Rows(iDataRows + iDeduction - 1)
                        dr(clsLinqEarningsAndDeductions.menmCols.DeductionDescription.ToString) = rpt.DeductionDescription
                        dr(clsLinqEarningsAndDeductions.menmCols.DeductionAmount.ToString) = rpt.Amount
                    End If

                Case "P"
                    dr = dt.Rows(iDataRows + iPayType - 1)
                    Dim strPayTypeID As String = rpt.PayTypeID
                    dr(clsLinqEarningsAndDeductions.menmCols.PayTypeDescription.ToString) = rpt.PayTypeDescription

                    ' Quantity is forced to zero on zero-amount pay lines, so a quantity never
                    ' appears without a matching amount.
                    If rpt.Amount <> 0 Then
                        dr(clsLinqEarningsAndDeductions.menmCols.PayTypeQuantity.ToString) = rpt.Quantity
                    Else
                        dr(clsLinqEarningsAndDeductions.menmCols.PayTypeQuantity.ToString) = 0D
                    End If

                    dr(clsLinqEarningsAndDeductions.menmCols.PayTypeAmount.ToString) = rpt.Amount

                Case "V"
                    dr = dt.Rows(iDataRows + iPayType - 1)

                    ' V records have no pay type of their own. They get a fixed localized
                    ' description, zero quantity and their amount, placed in the next pay-type
                    ' row.
                    dr(clsLinqEarningsAndDeductions.menmCols.PayTypeDescription.ToString) = utlMsg.GetString(-1413055071)

                    dr(clsLinqEarningsAndDeductions.menmCols.PayTypeQuantity.ToString) = 0D
                    dr(clsLinqEarningsAndDeductions.menmCols.PayTypeAmount.ToString) = rpt.Amount

            End Select

            ' Reset so the next record writes cheque header fields only if it creates a row.
            If blnIsNewLine Then
                blnIsNewLine = False
            End If

        Next

        Return dt
    End Function

#End Region

#Region "Summary Datatables"

    ''' <summary>
    ''' Builds one row per cheque holding running totals by category, plus one decimal column for
    ''' each distinct tag of N-type deductions. lstCustom is replaced with those tag names in
    ''' first-seen order. As in the detail table, records of one cheque must be adjacent in lstData.
    ''' </summary>
    Public Function BuildSummaryReportDataTable(ByVal lstData As List(Of clsLinqEarningsAndDeductions), ByRef lstCustom As List(Of String)) As DataTable
        Dim dt As New DataTable()
        Dim chr As String = ""
        Dim str As String = ""
        Dim dr As DataRow = Nothing
        Dim decPay As Decimal, decHours As Decimal, decBen As Decimal, decNCB As Decimal, decDed As Decimal
        Dim decEI As Decimal, decPPIP As Decimal, decCPP As Decimal, decIT As Decimal, decVacPayDispatched As Decimal
        Dim dblQty As Double

        'Create the data table structure----------------------------------------
        With dt.Columns
            .Add(clsLinqEarningsAndDeductions.menmCols.EmployeeNumber.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.FirstName.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.LastName.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.Status.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.PayChequeID.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.ChequeNumber.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.PayPeriodEndDate.ToString, GetType(String))
            .Add(clsLinqEarningsAndDeductions.menmCols.ChequeDate.ToString, GetType(String))

            .Add(clsLinqEarningsAndDeductions.menmCols.Pay.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.Hours.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.Benefits.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.NonCashBenefits.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.Deductions.ToString, GetType(Decimal))
        End With

        'Add in custom expense columns------------------------------------------
        Dim dic As New Dictionary(Of String, Decimal)
        lstCustom = New List(Of String)

        ' Custom columns are added before the EI, PPIP, CPP, ITX, VacationPay and HoursRate
        ' columns, so those fixed columns always come last. A tag equal to an existing column name
        ' makes Columns.Add throw DuplicateNameException.
        For Each rpt In lstData.FindAll(Function(x) x.DeductionType = "N")

            If Not dic.ContainsKey(rpt.DeductionTag) Then
                dt.Columns.Add(rpt.DeductionTag, GetType(Decimal)).Caption = rpt.DeductionTag
                dic(rpt.DeductionTag) = 0
                lstCustom.Add(rpt.DeductionTag)
            End If

        Next

        With dt.Columns
            .Add(clsLinqEarningsAndDeductions.menmCols.EI.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.PPIP.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.CPP.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.ITX.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.VacationPay.ToString, GetType(Decimal))
            .Add(clsLinqEarningsAndDeductions.menmCols.HoursRate.ToString, GetType(Decimal))
        End With

        'load the data to each line---------------------------------------------
        For Each rpt In lstData

            chr = rpt.PayChequeID
            ' A PayChequeID different from the previous record's starts a new row and zeroes every
            ' accumulator, custom tags included, so totals never carry across cheques.
            If chr <> str Then

                'new cheque
                dr = dt.NewRow
                dt.Rows.Add(dr)

                'dispatch variables---------------------------------------------
                decPay = 0 : decBen = 0 : decNCB = 0 : decDed = 0
                decEI = 0 : decPPIP = 0 : decCPP = 0 : decIT = 0 : dblQty = 0 : decVacPayDispatched = 0 : decHours = 0

                For Each strKey As String In dic.Keys.ToList
                    dic(strKey) = 0
                Next

                'load individual payment stuff and establish links via chq ids--
                dr(clsLinqEarningsAndDeductions.menmCols.EmployeeNumber.ToString) = rpt.EmployeeNumber
                dr(clsLinqEarningsAndDeductions.menmCols.FirstName.ToString) = rpt.FirstName
                dr(clsLinqEarningsAndDeductions.menmCols.LastName.ToString) = rpt.LastName
                dr(clsLinqEarningsAndDeductions.menmCols.Status.ToString) = rpt.Status
                dr(clsLinqEarningsAndDeductions.menmCols.PayChequeID.ToString) = rpt.PayChequeID
                dr(clsLinqEarningsAndDeductions.menmCols.ChequeNumber.ToString) = rpt.ChequeNumber
                ' Dates are stored as text through utlReport.DateString, unlike the Date-typed
                ' cheque date in the detail table.
                dr(clsLinqEarningsAndDeductions.menmCols.PayPeriodEndDate.ToString) = utlReport.DateString(rpt.PayPeriodEndDate)
                dr(clsLinqEarningsAndDeductions.menmCols.ChequeDate.ToString) = utlReport.DateString(rpt.ChequeDate)

                str = chr
            End If

            'dispatch values------------------------------------------------------
            Select Case rpt.DetailType
                Case "B"
                    If rpt.NonCashBenefit Then decNCB += rpt.Amount Else decBen += rpt.Amount

                Case "D"
                    ' Non-N deductions are routed by type: C and D add to CPP, E to EI, G to PPIP,
                    ' and F, P, A, Q and B to income tax. Any other type, such as CPP2 or QPP2,
                    ' adds to no column. No contribution cap is applied here, unlike the detail
                    ' table.
                    If rpt.DeductionType <> "N" Then
                        Select Case rpt.DeductionType
                            Case "C" : decCPP += rpt.Amount
                            Case "D" : decCPP += rpt.Amount
                            Case "E" : decEI += rpt.Amount
                            Case "G" : decPPIP += rpt.Amount
                            Case "F", "P", "A", "Q", "B" : decIT += rpt.Amount
                        End Select
                    Else
                        ' N deductions are counted twice: once in the Deductions total and once in
                        ' their tag's custom column.
                        decDed += rpt.Amount
                        dic(rpt.DeductionTag) += rpt.Amount
                    End If

                Case "P"
                    ' decHours receives the pay amount, not the quantity, and is written to the
                    ' HoursRate column. The Hours column gets dblQty, summed only from lines with
                    ' a nonzero amount.
                    decHours += rpt.Amount
                    decPay += rpt.Amount

                    If rpt.Amount <> 0 Then
                        dblQty += rpt.Quantity
                    End If

                Case "V"
                    decPay += rpt.Amount
                    ' Added, so every V line of a cheque is kept here, as in Pay.
                    decVacPayDispatched += rpt.Amount

            End Select

            ' All totals are rewritten after every record, so the row holds the complete cheque
            ' totals once its last record is processed. Example: P 500 with quantity 40, then V
            ' 20, gives Pay 520, Hours 40, VacationPay 20 and HoursRate 500.
            dr(clsLinqEarningsAndDeductions.menmCols.Pay.ToString) = decPay
            dr(clsLinqEarningsAndDeductions.menmCols.Hours.ToString) = dblQty
            dr(clsLinqEarningsAndDeductions.menmCols.Benefits.ToString) = decBen
            dr(clsLinqEarningsAndDeductions.menmCols.NonCashBenefits.ToString) = decNCB
            dr(clsLinqEarningsAndDeductions.menmCols.Deductions.ToString) = decDed

            dr(clsLinqEarningsAndDeductions.menmCols.EI.ToString) = decEI
            dr(clsLinqEarningsAndDeductions.menmCols.PPIP.ToString) = decPPIP
            dr(clsLinqEarningsAndDeductions.menmCols.CPP.ToString) = decCPP
            dr(clsLinqEarningsAndDeductions.menmCols.ITX.ToString) = decIT
            dr(clsLinqEarningsAndDeductions.menmCols.VacationPay.ToString) = decVacPayDispatched
            dr(clsLinqEarningsAndDeductions.menmCols.HoursRate.ToString) = decHours

            'dispatch customs---------------------------------------------------
            For Each strKey As String In dic.Keys.ToList
                dr(strKey) = dic(strKey)
            Next

        Next

        Return dt
    End Function

#End Region

#End Region

#Region "Listbox Events"

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
        Call HandleEmployeeStatusEvent()
    End Sub

    Private Sub chkLeave_CheckedChanged(sender As Object, e As EventArgs) Handles chkLeave.CheckedChanged
        Call HandleEmployeeStatusEvent()
    End Sub

    Private Sub chkTerminated_CheckedChanged(sender As Object, e As EventArgs) Handles chkTerminated.CheckedChanged
        Call HandleEmployeeStatusEvent()
    End Sub

    ''' <summary>
    ''' Reloads the list for whichever filter mode is selected, using the new status combination. It
    ''' then forces All employees and the cheque-date option, so any status change clears the
    ''' employee filter and the pay-period choice.
    ''' </summary>
    Private Sub HandleEmployeeStatusEvent()

        If optTag.Checked = True Then
            Call UpdateTags()
        End If
        If optEmployeeNumber.Checked = True Then
            Call UpdateNumbers()
        End If
        If optName.Checked = True Then
            Call UpdateNames()
        End If

        optAllEmployees.Checked = True
        optDate.Checked = True

    End Sub

    Private Sub UpdateTags()
        ' Reloads tags for the checked statuses. If there are none, a notice is shown and the
        ' filter falls back to All employees.
        cboTag.AESetup(mgrGXEmployees.GetEmployeeTagsAsListItems(chkActive.Checked, chkLeave.Checked, chkTerminated.Checked), True)
        If cboTag.AECount() = 0 Then
            Call utlMsg.ShowInformation(761494825)
            optAllEmployees.Checked = True
        End If
    End Sub

    Private Function UpdateNumbers() As Boolean

        ' Same pattern as UpdateTags, for employee numbers.
        cboEmployeeNumber.AESetup(mgrGXEmployees.GetEmployeeNumbersAsListItems(chkActive.Checked, chkLeave.Checked, chkTerminated.Checked), True)
        If cboEmployeeNumber.AECount() = 0 Then
            Call utlMsg.ShowInformation(1796753848)
            optAllEmployees.Checked = True
        End If

    End Function

    Private Function UpdateNames() As Boolean

        ' Same pattern as UpdateTags, for employee names.
        cboName.AESetup(mgrGXEmployees.GetEmployeeNamesAsListItems(chkActive.Checked, chkLeave.Checked, chkTerminated.Checked), True)
        If cboName.AECount() = 0 Then
            Call utlMsg.ShowInformation(-2014442905)
            optAllEmployees.Checked = True
        End If

    End Function

    ''' <summary>
    ''' Runs on both checking and unchecking, so the three combos are hidden whenever this option
    ''' changes state. The other option handlers show their own combo only when it becomes checked.
    ''' </summary>
    Private Sub optAllEmployees_CheckedChanged(sender As Object, e As EventArgs) Handles optAllEmployees.CheckedChanged
        cboTag.Visible = False
        cboEmployeeNumber.Visible = False
        cboName.Visible = False
    End Sub

    ''' <summary>
    ''' Shows only the tag combo and reloads it so its items match the current status checkboxes.
    ''' </summary>
    Private Sub optTag_CheckedChanged(sender As Object, e As EventArgs) Handles optTag.CheckedChanged
        If optTag.Checked Then
            cboTag.Visible = True
            cboEmployeeNumber.Visible = False
            cboName.Visible = False

            Call UpdateTags()
        End If
    End Sub

    Private Sub optEmployeeNumber_CheckedChanged(sender As Object, e As EventArgs) Handles optEmployeeNumber.CheckedChanged
        If optEmployeeNumber.Checked Then

            cboTag.Visible = False
            cboEmployeeNumber.Visible = True
            cboName.Visible = False

            Call UpdateNumbers()

        End If
    End Sub

    Private Sub optName_CheckedChanged(sender As Object, e As EventArgs) Handles optName.CheckedChanged

        If optName.Checked Then
            cboTag.Visible = False
            cboEmployeeNumber.Visible = False
            cboName.Visible = True

            Call UpdateNames()

        End If
    End Sub

#End Region

#Region "GUI Setup"
    ''' <summary>
    ''' Called from InitializeReport before SetControls, so captions are in place before the
    ''' checkbox handlers first run.
    ''' </summary>
    Private Sub SetGUIStrings()
        grpReportType.Text = utlMsg.GetString(1453849888) 'Type
        optSummary.Text = utlMsg.GetString(977077860) 'Summary
        optDetail.Text = utlMsg.GetString(-997031987) 'Detail
        grpStatus.Text = utlMsg.GetString(359395432) 'Status
        chkActive.Text = utlMsg.GetString(489376103) 'Active
        chkLeave.Text = utlMsg.GetString(1318709804) 'Leave
        chkTerminated.Text = utlMsg.GetString(-1771659140) 'Terminated
        grpEmployees.Text = utlMsg.GetString(-2001591405) 'Employee
        optAllEmployees.Text = utlMsg.GetString(1333409132) 'All
        optTag.Text = utlMsg.GetString(-2046453744) 'Tags
        optEmployeeNumber.Text = utlMsg.GetString(-360651587) 'Number
        optName.Text = utlMsg.GetString(-1462224473) 'Name
        grpDate.Text = utlMsg.GetString(-424128830) 'Date
        optPayPeriod.Text = utlMsg.GetString(238100161) 'PayPeriod
        optDate.Text = utlMsg.GetString(-1462224808) 'ChequeDate
    End Sub

    ''' <summary>
    ''' Both report-type options share this handler, so it runs for the option being unchecked as
    ''' well as the one being checked.
    ''' </summary>
    Private Sub opt_CheckedChanged(sender As Object, e As EventArgs) Handles optDetail.CheckedChanged, optSummary.CheckedChanged
        Call RefreshState()
    End Sub
#End Region

End Class
