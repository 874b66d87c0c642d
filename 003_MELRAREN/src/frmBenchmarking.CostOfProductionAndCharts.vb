' Builds the Cost of Production report and lays out the benchmarking form's result grids and
' charts. GenerateReportCOP validates the criteria and asks mobjReports to compute the figures,
' then DisplayCostOfProduction reads mobjReports.lstCOPSummary into a grid and has mobjReports
' fill the COP pie chart. DoResize sizes every tab's panels, grids and charts from the form size
' and from mblnCriteria. btnCriteria_Click hides or shows all criteria panels together, shifting
' the grids and charts sideways before DoResize resizes them. The EM and COP pie charts can be
' spun by dragging, using a flag and the last X position saved between mouse events.
Option Explicit On 

Imports GARDENIA
Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid

Partial Friend Class frmBenchmarking
    Inherits frmBase

#Region "Declarations"

    ''' <summary>
    ''' Values start at 1 and count up by one, so intRCurrent is 2 and intRCapitalTurnover is 7.
    ''' </summary>
    Public Enum menmRatios
        intRAcidTest = 1
        intRCurrent
        intRDebtStructure
        intRDebtToAsset
        intREquity
        intRDebtToEquity
        intRCapitalTurnover
    End Enum

    'EM
    'COP

#End Region 'Declarations

#Region "Tab Cost of Production"

    ''' <summary>
    ''' Checks the COP criteria, computes the report and then displays it. The display step must
    ''' follow GenCostOfProduction because it reads lstCOPSummary, which that call fills.
    ''' blnCreateReport is passed straight through to mobjReports.
    ''' </summary>
    Private Sub GenerateReportCOP(Optional ByVal blnCreateReport As Boolean = False)

        Dim objExpenseCategories As Hashtable
        objExpenseCategories = New Hashtable

        ' While the form is still loading, nothing is validated or generated.
        If Not mblnLoading Then

            ' The pending edit in the quantity box is committed first, so the null check below
            ' sees what the user typed.
            ctxtQuantityCOP.agxCommitChange()

            If ctxtQuantityCOP.ValueIsDbNull Then
                utlMsg.ShowErrorMessage(-1515912925, "", "")
                ctxtQuantityCOP.Focus()
                Exit Sub
            End If

            If Not cboYearCOP.AEHasValue Then
                utlMsg.ShowErrorMessage(-1515912925, "", "")
                cboYearCOP.Focus()
                Exit Sub
            End If

            ' mstrQuantityLabelCOP must be set before DisplayCostOfProduction runs, because the
            ' display uses it in the title and the header. An empty label becomes a lower-cased
            ' message string in angle brackets.
            If (lblQuantityLabelCOP.Text.Trim = String.Empty) Then
                mstrQuantityLabelCOP = "<" & LCase(utlMsg.GetString(641868164, "", "", "")) & ">"
            Else
                mstrQuantityLabelCOP = lblQuantityLabelCOP.Text
            End If

            Cursor.Current = Cursors.WaitCursor

            Dim strCommodity As String = cboCommodityCOP.AEValue
            Dim intYear As Integer = cboYearCOP.AEValue
            Dim decQuantity As Decimal = ctxtQuantityCOP.agxValue

            ' A quantity of 0 is sent as 1. A null quantity has already been rejected above, so
            ' the value here is a number.
            If decQuantity = 0 Then
                decQuantity = 1
            End If

            ' The expense-category lists gathered for the EM tab are reused here, together with
            ' the five-year checkbox state.
            mobjReports.GenCostOfProduction(strCommodity, _
                                            intYear, _
                                            decQuantity, _
                                            mstrQuantityLabelCOP, _
                                            mlstExpenseCategoryAccountsEM, _
                                            mlstExpenseCategoriesEM, _
                                            chkShowFiveYearCOP.Checked, _
                                            blnCreateReport)

            'Call subroutine to display results
            DisplayCostOfProduction()
            ' Only set after a successful generate and display. The wait cursor is reset to the
            ' default afterwards.
            mblnCOPGenerated = True

            Cursor.Current = Cursors.Default

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds flxResultsCOP from mobjReports.lstCOPSummary, with one row per category and a bold
    ''' total row. It then fills chtResultsCOP. With an empty summary list the grid holds only the
    ''' title, the header and a total of zero in currency format.
    ''' </summary>
    Private Sub DisplayCostOfProduction()

        Dim intRow As Integer
        Dim dblTotal As Decimal = 0

        ' Redraw stays off while the grid is cleared and rebuilt, and is turned back on before the
        ' chart is set up.
        flxResultsCOP.agxRedrawOff()

        flxResultsCOP.agxReset()

        ' Column 0 is a 5-wide cell whose back colour is taken from each summary entry's Colour.
        flxResultsCOP.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 5, True)     'For Colours

        flxResultsCOP.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 35, True)
        flxResultsCOP.agxAddCol(agxFlexGridBenchmarking.meStyle.iCurrency, 20, True)

        'Clear the title string so only those with values are added below
        mstrCurrentReportTitle = utlMsg.GetString(643747548, "", "", "")

        If cboCommodityCOP.AEHasValue Then
            mstrCurrentReportTitle &= " - " & cboCommodityCOP.Text
        End If

        ' The quantity appears in the title only when one was entered, for example " - 100 tonnes"
        ' when the label is "tonnes".
        If Not ctxtQuantityCOP.ValueIsDbNull Then
            mstrCurrentReportTitle &= " - " & ctxtQuantityCOP.agxValue & " " & mstrQuantityLabelCOP
        End If

        flxResultsCOP.agxAddRowTitle(mstrCurrentReportTitle)

        ' The header is one comma-separated string giving three column captions. The third caption
        ' ends with "/" and the quantity label.
        flxResultsCOP.agxAddRowHeader(utlMsg.GetString(575714109, "", "", "") & "," & utlMsg.GetString(575714109, "", "", "") & "," & utlMsg.GetString(1503063552, "", "", "") & "/" & mstrQuantityLabelCOP)

        intRow = 0

        ' Expenses are summed in summary-list order. For example, entries of 40 and 60 give a
        ' total row of 100.
        For Each objCOP As clsLinqBenchmarking_COP In mobjReports.lstCOPSummary
            ''Display Categories

            'category name
            flxResultsCOP.agxAddRow()
            flxResultsCOP.agxSetCellBackColorBold(flxResultsCOP.agxLastRow, 0, objCOP.Colour)
            flxResultsCOP(flxResultsCOP.agxLastRow, 1) = objCOP.Category

            'category amount
            flxResultsCOP(flxResultsCOP.agxLastRow, 2) = objCOP.Expense
            ' dblTotal is declared as Decimal, so the sum is exact decimal arithmetic.
            dblTotal = dblTotal + objCOP.Expense

            intRow = intRow + 1

        Next

        'Total

        flxResultsCOP.agxAddRow()
        flxResultsCOP.agxSetCellBold(flxResultsCOP.agxLastRow, 1)
        flxResultsCOP(flxResultsCOP.agxLastRow, 1) = "Total"
        flxResultsCOP.agxSetCellBold(flxResultsCOP.agxLastRow, 2)

        ' Category cells get the raw Expense value in a currency-styled column, while the total is
        ' stored as a string formatted with the current culture's currency format.
        flxResultsCOP(flxResultsCOP.agxLastRow, 2) = dblTotal.ToString("c")

        flxResultsCOP.agxRedrawOn()

        'Populate pie chart

        mobjReports.SetupCostOfProductionPieChart(chtResultsCOP)

    End Sub

#End Region 'Tab Cost of Production

#Region "Form Resizing"

    ''' <summary>
    ''' The whole layout is recomputed on every resize event.
    ''' </summary>
    Private Sub frmBenchmarking_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        DoResize()
    End Sub

    ''' <summary>
    ''' All positions and sizes are fixed offsets from the form's current Width and Height.
    ''' </summary>
    Private Sub DoResize()
        'This subroutine handles all the resizing of the form

        Dim intWidth As Integer = 0

        ' For example, a 1000x700 form gives pnlSteps a height of 631, puts the buttons at Y 636
        ' and makes tabMain 799x655.
        pnlSteps.Height = Me.Height - 69

        btnCriteria.Location = New Point(btnCriteria.Location.X, Me.Height - 64)
        btnGenerate.Location = New Point(btnGenerate.Location.X, Me.Height - 64)

        btnCancel.Location = New Point(Me.Width - 96, Me.Height - 64)
        btnSave.Location = New Point(Me.Width - 175, Me.Height - 64)

        pnlBorder.Width = Me.Width
        pnlBorder.Location = New Point(0, Me.Height - 71)

        tabMain.Size = New Size(Me.Width - 201, Me.Height - 45)

        pnlCriteriaPUC.Height = Me.Height - 72
        pnlCriteriaASP.Height = Me.Height - 72
        pnlCriteriaEM.Height = Me.Height - 72
        pnlCriteriaFR.Height = Me.Height - 72
        pnlCriteriaCOP.Height = Me.Height - 72


        ' When the criteria panels are hidden, the grids and charts gain the width of one criteria
        ' panel. The PUC panel's width is used for every tab.
        If mblnCriteria Then
            intWidth = 0
        Else
            intWidth = pnlCriteriaPUC.Width
        End If

        ' For example, with a form width of 1000 and a 230-wide panel, the grids are 566 wide
        ' while the criteria show and 796 wide while they are hidden. The FR grid is 8 narrower
        ' than the others.
        flxResultsPUC.Size = New Size(Me.Width - 434 + intWidth, Me.Height - 90)
        flxResultsASP.Size = New Size(Me.Width - 434 + intWidth, Me.Height - 90)
        flxResultsEM.Size = New Size(Me.Width - 434 + intWidth, Me.Height - 90)
        flxResultsFR.Size = New Size(Me.Width - 442 + intWidth, Me.Height - 90)
        flxResultsFR.agxAutoSize()
        flxResultsCOP.Size = New Size(Me.Width - 434 + intWidth, Me.Height - 90)

        chtResultsEM.Size = New Size(Me.Width - 434 + intWidth, Me.Height - 388)
        chtResultsFR.Size = New Size(Me.Width - 434 + intWidth, Me.Height - 292)
        chtResultsCOP.Size = New Size(Me.Width - 434 + intWidth, Me.Height - 388)

        ' The EM and COP charts are raised above other controls in their z-order so they draw on
        ' top.
        chtResultsEM.BringToFront()
        chtResultsCOP.BringToFront()

    End Sub

    ''' <summary>
    ''' Toggles the criteria panels on all five tabs together. Each grid and each EM, FR and COP
    ''' chart is moved left or right by its panel's width. DoResize then changes their widths to
    ''' match.
    ''' </summary>
    Private Sub btnCriteria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCriteria.Click

        If mblnCriteria Then

            mblnCriteria = False

            btnCriteria.Text = utlMsg.GetString(1881322126, "", "", "")

            pnlCriteriaPUC.Visible = False
            ' The controls are shifted before DoResize runs, because DoResize sets only sizes and
            ' never these controls' locations.
            flxResultsPUC.Location = New Point(flxResultsPUC.Location.X - pnlCriteriaPUC.Width, flxResultsPUC.Location.Y)

            pnlCriteriaASP.Visible = False
            flxResultsASP.Location = New Point(flxResultsASP.Location.X - pnlCriteriaASP.Width, flxResultsASP.Location.Y)

            pnlCriteriaEM.Visible = False
            flxResultsEM.Location = New Point(flxResultsEM.Location.X - pnlCriteriaEM.Width, flxResultsEM.Location.Y)

            chtResultsEM.Location = New Point(chtResultsEM.Location.X - pnlCriteriaEM.Width, chtResultsEM.Location.Y)

            pnlCriteriaFR.Visible = False
            flxResultsFR.Location = New Point(flxResultsFR.Location.X - pnlCriteriaFR.Width, flxResultsFR.Location.Y)

            chtResultsFR.Location = New Point(chtResultsFR.Location.X - pnlCriteriaFR.Width, chtResultsFR.Location.Y)

            pnlCriteriaCOP.Visible = False
            flxResultsCOP.Location = New Point(flxResultsCOP.Location.X - pnlCriteriaCOP.Width, flxResultsCOP.Location.Y)

            chtResultsCOP.Location = New Point(chtResultsCOP.Location.X - pnlCriteriaCOP.Width, chtResultsCOP.Location.Y)

        Else

            mblnCriteria = True

            btnCriteria.Text = utlMsg.GetString(-1660778549, "", "", "")

            pnlCriteriaPUC.Visible = True
            flxResultsPUC.Location = New Point(flxResultsPUC.Location.X + pnlCriteriaPUC.Width, flxResultsPUC.Location.Y)

            pnlCriteriaASP.Visible = True
            flxResultsASP.Location = New Point(flxResultsASP.Location.X + pnlCriteriaASP.Width, flxResultsASP.Location.Y)

            pnlCriteriaEM.Visible = True
            flxResultsEM.Location = New Point(flxResultsEM.Location.X + pnlCriteriaEM.Width, flxResultsEM.Location.Y)

            chtResultsEM.Location = New Point(chtResultsEM.Location.X + pnlCriteriaEM.Width, chtResultsEM.Location.Y)

            pnlCriteriaFR.Visible = True
            flxResultsFR.Location = New Point(flxResultsFR.Location.X + pnlCriteriaFR.Width, flxResultsFR.Location.Y)

            chtResultsFR.Location = New Point(chtResultsFR.Location.X + pnlCriteriaFR.Width, chtResultsFR.Location.Y)

            pnlCriteriaCOP.Visible = True
            flxResultsCOP.Location = New Point(flxResultsCOP.Location.X + pnlCriteriaCOP.Width, flxResultsCOP.Location.Y)

            chtResultsCOP.Location = New Point(chtResultsCOP.Location.X + pnlCriteriaCOP.Width, chtResultsCOP.Location.Y)

        End If

        ' mblnCriteria has already flipped, so DoResize picks the matching extra width.
        DoResize()

        ' The FR grid is auto-sized again after its final size is set.
        flxResultsFR.agxAutoSize()

    End Sub

#End Region

#Region "Charts"
#Region "mouse click"
    ''' <summary>
    ''' A left-to-right drag on the EM pie starts here. The starting X is stored so the move handler
    ''' can tell the drag direction.
    ''' </summary>
    Private Sub chtResultsEM_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chtResultsEM.MouseDown
        mblnMovingEM = True
        mintMovingXEM = e.X
    End Sub

    Private Sub chtResultsEM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chtResultsEM.MouseMove

        Dim intDirection As Integer
        Dim objPie As C1.Win.C1Chart.Pie

        If mblnMovingEM Then
            Try
                ' The direction depends on which half of the chart the pointer is in. In the top
                ' half, moving right gives -1, and in the bottom half it gives +1, so the pie
                ' turns with the drag.
                If e.Y < chtResultsEM.Height \ 2 Then
                    If e.X > mintMovingXEM Then
                        intDirection = -1
                    Else
                        intDirection = 1
                    End If
                Else
                    If e.X > mintMovingXEM Then
                        intDirection = 1
                    Else
                        intDirection = -1
                    End If

                End If

                If intDirection = 1 Then
                    objPie = chtResultsEM.ChartGroups(0).Pie
                    objPie.Start = objPie.Start + 1
                Else
                    ' When Start is 0, stepping down wraps it to 359. For example, Start 0 dragged
                    ' right in the top half becomes 359.
                    If chtResultsEM.ChartGroups(0).Pie.Start = 0 Then
                        chtResultsEM.ChartGroups(0).Pie.Start = 359
                    Else
                        objPie = chtResultsEM.ChartGroups(0).Pie
                        objPie.Start = objPie.Start - 1
                    End If

                End If
                ' The reference X is updated after each step, so each move event turns the pie by
                ' exactly one degree, whatever the distance moved. An exception skips this update
                ' and the rest of the step.
                mintMovingXEM = e.X
            Catch
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Ends the drag, so later mouse moves no longer turn the EM pie.
    ''' </summary>
    Private Sub chtResultsEM_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chtResultsEM.MouseUp
        mblnMovingEM = False
    End Sub
    ''' <summary>
    ''' Starts a drag on the COP pie, using its own flag and X so it is independent of the EM chart.
    ''' </summary>
    Private Sub chtResultsCOP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chtResultsCOP.MouseDown
        mblnMovingCOP = True
        mintMovingXCOP = e.X

    End Sub
    ''' <summary>
    ''' Same direction and wrap rules as the EM handler, applied to chtResultsCOP's first chart
    ''' group.
    ''' </summary>
    Private Sub chtResultsCOP_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chtResultsCOP.MouseMove
        Dim intDirection As Integer
        Dim objPie As C1.Win.C1Chart.Pie

        If mblnMovingCOP Then
            Try
                If e.Y < chtResultsCOP.Height \ 2 Then
                    If e.X > mintMovingXCOP Then
                        intDirection = -1
                    Else
                        intDirection = 1
                    End If
                Else
                    If e.X > mintMovingXCOP Then
                        intDirection = 1
                    Else
                        intDirection = -1
                    End If

                End If

                If intDirection = 1 Then
                    objPie = chtResultsCOP.ChartGroups(0).Pie
                    objPie.Start = objPie.Start + 1
                Else
                    If chtResultsCOP.ChartGroups(0).Pie.Start = 0 Then
                        chtResultsCOP.ChartGroups(0).Pie.Start = 359
                    Else
                        objPie = chtResultsCOP.ChartGroups(0).Pie
                        objPie.Start = objPie.Start - 1
                    End If


                End If
                mintMovingXCOP = e.X
            Catch
            End Try


        End If

    End Sub
    ''' <summary>
    ''' Ends the COP drag.
    ''' </summary>
    Private Sub chtResultsCOP_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chtResultsCOP.MouseUp
        mblnMovingCOP = False
    End Sub

#End Region

#End Region

End Class
