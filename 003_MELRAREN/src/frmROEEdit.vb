''' <summary>
''' Shows an employee's ROE data for editing. Blocks come from a clsLinqROE built for the given
''' employee and are shown in text boxes and a combo, and the block 15C pay periods are listed in a
''' grid. InitializeForm with an employee is the entry point: it builds the ROE object, maps it to
''' the controls, recalculates the 15A and 15B amounts and fills the grid, in that order. Edits to
''' blocks 6, 10 and 12 write the editable blocks back and repeat the recalculation and the grid
''' refill, but not while the form is still loading. Link labels and grid hyperlinks open payroll
''' grid reports through utlPayrollROE, and Print gives the ROE object to an rptROE shown in a
''' report viewer that the form keeps and reuses.
''' </summary>
Friend Class frmROEEdit
	Inherits MELRAREN.frmBase
	Implements IAEForm

	''' <summary>
	''' Values are grid column indexes and must follow the order in which FormatGrid adds the
	''' columns.
	''' </summary>
	Private Enum menmCols
		PayPeriodNumber = 0
		PayPeriodStartDate = 1
		PayPeriodEndDate = 2
		Amount = 3
	End Enum

	Private mobjROE As clsLinqROE
	Private mobjEmployee As clsGXEmployees

	''' <summary>
	''' Stays True until InitializeForm finishes, so Recalc ignores modification events raised while
	''' the controls are first filled. If setup throws, it is never cleared, and later edits do not
	''' recalculate.
	''' </summary>
	Private mblnLoading As Boolean = True
	''' <summary>
	''' Created on the first print and kept, so later prints reuse the same viewer.
	''' </summary>
	Private mfrmReportViewer As agxReportViewer

	''' <summary>
	''' Returns False after recording the error through glbError if any setup step throws. The order
	''' matters: the grid columns must exist before FillGrid adds rows, and the ROE object must be
	''' built before anything is mapped.
	''' </summary>
	Friend Function InitializeForm(ByVal objEmployee As clsGXEmployees) As Boolean

		Try

			mobjEmployee = objEmployee

            AESetupBase(Me)

            SetGuiStrings()
			SetControls()
			FormatGrid()

			GetData()
			MapToForm()
			MapToFormRecalc()
			FillGrid()

            AESetupResize()

            mblnLoading = False

		Catch ex As Exception
            glbError.SetError(ex, -1092695134, Me.Name, "", "")
			Return False
		End Try

		Return True

	End Function

    ''' <summary>
    ''' The parameterless interface version does no setup and always returns False; the form is set
    ''' up through the overload that takes an employee.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        Return False

    End Function

	Private Sub SetGuiStrings()

        Text = utlMsg.GetString(1979180411, "", "", "")

        lblBlock3Label.agxText = utlMsg.GetString(81867705, "", "", "")
        lblBlock4Label.agxText = utlMsg.GetString(-233698372, "", "", "")
        lblBlock5Label.agxText = utlMsg.GetString(-112222185, "", "", "")
        lblBlock6Label.agxText = utlMsg.GetString(-71557902, "", "", "")
        lblBlock7Label.agxText = utlMsg.GetString(-1727943603, "", "", "")
        lblBlock8Label.agxText = utlMsg.GetString(-1331048960, "", "", "")
        lblBlock9Label.agxText = utlMsg.GetString(-1209572773, "", "", "")
        lblBlock10Label.agxText = utlMsg.GetString(857624419, "", "", "")
        lblBlock11Label.agxText = utlMsg.GetString(857625634, "", "", "")
        lblBlock12Label.agxText = utlMsg.GetString(857626465, "", "", "")
        lblBlock13Label.agxText = utlMsg.GetString(857619232, "", "", "")

        lnkBlock15ALabel.agxText = utlMsg.GetString(-1370958469, "", "", "")
        lnkBlock15BLabel.agxText = utlMsg.GetString(1429763596, "", "", "")
        lblBlock15CLabel.agxText = utlMsg.GetString(-1208817999, "", "", "")

        lnkROEWeb.agxText = utlMsg.GetString(-1554820628, "", "", "")

        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")
        btnPrint.Text = utlMsg.GetString(-1471872610, "", "", "")

	End Sub

    Private Sub SetControls()

        txtBlock4.ScrollBars = ScrollBars.None
        cboBlock6.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.ROEPayPeriod, _
            mgrGXStatic.genmDropDownOptions.NoOptions, False))
        txtBlock9.ScrollBars = ScrollBars.None

    End Sub

	Private Sub GetData()

		mobjROE = New clsLinqROE(mobjEmployee)

	End Sub

	Private Sub MapToForm()

		txtBlock3.agxText = mobjROE.Block3
		txtBlock4.agxText = mobjROE.Block4
        txtBlock5.agxText = mobjROE.Block5
		cboBlock6.AEValue = mobjROE.Block6
        txtBlock7.agxText = mobjROE.Block7
        txtBlock8.agxText = mobjROE.Block8
        txtBlock9.agxText = mobjROE.Block9
        txtBlock10.AEValue = mobjROE.Block10
        txtBlock11.AEValue = mobjROE.Block11
        txtBlock12.AEValue = mobjROE.Block12
        txtBlock13.agxText = mobjROE.Block13

	End Sub

	''' <summary>
	''' RecalcAmounts runs first, so the 15A and 15B totals reflect the current block values before
	''' they are shown.
	''' </summary>
	Private Sub MapToFormRecalc()

        mobjROE.RecalcAmounts()
        txtBlock15A.agxText = mobjROE.Block15A.ToString
        txtBlock15B.agxText = mobjROE.Block15B.ToString

	End Sub

	Private Sub FormatGrid()

        ' The first header is fixed as "#", so only elements 1 to 3 are read and the string must
        ' split into at least four parts.
        Dim astrCols() As String = Split(utlMsg.GetString(-65777009, "", "", ""), ",")

		flxPayPeriods.agxInitializeGrid()
        flxPayPeriods.agxAddCol(agxFlexGrid.meStyle.iHyperlinkCentre, "#", 40, True)
        flxPayPeriods.agxAddCol(agxFlexGrid.meStyle.iDateReadOnlyCentre, astrCols(1), 95, True)
        flxPayPeriods.agxAddCol(agxFlexGrid.meStyle.iDateReadOnlyCentre, astrCols(2), 95, True)
        flxPayPeriods.agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, astrCols(3), 100, True)
        flxPayPeriods.agxSelectionOff()
        flxPayPeriods.agxExtendLastCol = True

	End Sub

    Private Sub FillGrid()

        ' Redraw is suspended while rows are cleared and re-added, then restored. Rows come
        ' straight from PeriodsFor15C, so the grid is rebuilt from the current ROE object on each
        ' call.
        flxPayPeriods.agxRedrawOff()
        flxPayPeriods.agxClearRows()

        For Each objROE15CPeriod As clsLinqROE15CPeriod In mobjROE.PeriodsFor15C

            flxPayPeriods.agxAddRow()
            flxPayPeriods(flxPayPeriods.agxLastRow, menmCols.PayPeriodNumber) = objROE15CPeriod.PayPeriodNumber
            flxPayPeriods(flxPayPeriods.agxLastRow, menmCols.PayPeriodStartDate) = objROE15CPeriod.PayPeriodStart
            flxPayPeriods(flxPayPeriods.agxLastRow, menmCols.PayPeriodEndDate) = objROE15CPeriod.PayPeriodEnd
            flxPayPeriods(flxPayPeriods.agxLastRow, menmCols.Amount) = objROE15CPeriod.Amount

        Next

        flxPayPeriods.agxRedrawOn()

	End Sub

	''' <summary>
	''' Only blocks 6, 10, 11 and 12 are written back; the other blocks are display-only here.
	''' </summary>
	Private Sub MapFromForm()

        mobjROE.Block6 = cboBlock6.AEValue
        mobjROE.Block10 = txtBlock10.AEValue
        mobjROE.Block11 = txtBlock11.AEValue
        mobjROE.Block12 = txtBlock12.AEValue

	End Sub

    Private Sub cboBlock6_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBlock6.AEModified
        Recalc()
    End Sub

    Private Sub txtBlock10_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBlock10.AEModified
        Recalc()
    End Sub

    Private Sub txtBlock12_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBlock12.AEModified
        Recalc()
    End Sub

    ''' <summary>
    ''' Called from the block 6, 10 and 12 change handlers. Block 11 is mapped back, but changing it
    ''' alone does not trigger a recalculation.
    ''' </summary>
    Private Sub Recalc()

        If mblnLoading Then
            Exit Sub
        End If

        MapFromForm()
        MapToFormRecalc()
        FillGrid()

    End Sub

    Private Sub lnkBlock15ALabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBlock15ALabel.LinkClicked

        ' The last argument is True for the 15A report and False for 15B; a False result shows the
        ' error through glbError.
        If Not utlPayrollROE.GeneratePayrollGridReport(mobjROE.ChequesFor15A, mobjROE.PeriodsFor15C, utlMsg.GetString(-769310371, "", "", ""), True) Then
            glbError.ShowError()
        End If

    End Sub

    Private Sub lnkBlock15BLabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBlock15BLabel.LinkClicked

        If Not utlPayrollROE.GeneratePayrollGridReport(mobjROE.ChequesFor15B, mobjROE.PeriodsFor15C, utlMsg.GetString(-769310370, "", "", ""), False) Then
            glbError.ShowError()
        End If

    End Sub

    Private Sub flxPayPeriods_agxHyperlink(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxPayPeriods.agxHyperlink

        Dim intPeriodNum As Integer

        ' The clicked cell holds the pay period number, used one-based as a position in
        ' PeriodsFor15C. Clicking a row showing 3 opens the report for PeriodsFor15C(2), so the
        ' numbers must run from 1 without gaps in list order.
        intPeriodNum = CInt(flxPayPeriods(e.Row, e.Col))

        If Not utlPayrollROE.GeneratePayrollGridReport(mobjROE.PeriodsFor15C(intPeriodNum - 1), utlMsg.GetString(-769310369, "", "", ""), False) Then
            glbError.ShowError()
        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        GenerateReport()
    End Sub

    Private Function GenerateReport() As Boolean

        Dim frmReport As rptROE

        frmReport = New rptROE
        frmReport.ROE = mobjROE
        ' The report reads its fields from the whole ROE object and its rows from the 15C periods.
        frmReport.DataSource = mobjROE.PeriodsFor15C

        If mfrmReportViewer Is Nothing Then
            mfrmReportViewer = New agxReportViewer
        End If

        mfrmReportViewer.SetActiveReport(frmReport, utlMsg.GetString(-1689332283, "", "", ""))

        ' The viewer is shown only when the report produced content.
        If mfrmReportViewer.HasContent Then
            mfrmReportViewer.Show()
        End If

    End Function

    Private Sub lnkROEWeb_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkROEWeb.LinkClicked

        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.PayrollROE)

    End Sub

End Class
