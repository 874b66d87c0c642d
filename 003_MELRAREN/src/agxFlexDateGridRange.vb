Friend Class agxFlexDateGridRange
    Inherits C1.Win.C1FlexGrid.C1FlexGrid

    ''' <summary>
    ''' These are replaced by the caller's controls in agxInitializeGrid. Because the fields are
    ''' WithEvents, the handlers below follow each reassignment, so they handle the events of the
    ''' controls passed in.
    ''' </summary>
    Private WithEvents mtxtStartDate As New GARDENIA.AEDateEdit
    Private WithEvents mtxtEndDate As New GARDENIA.AEDateEdit
    Private WithEvents moptAll As New System.Windows.Forms.RadioButton
    Private WithEvents moptQtr1 As New System.Windows.Forms.RadioButton
    Private WithEvents moptQtr2 As New System.Windows.Forms.RadioButton
    Private WithEvents moptQtr3 As New System.Windows.Forms.RadioButton
    Private WithEvents moptQtr4 As New System.Windows.Forms.RadioButton

    Private mintMonthsInYear As Integer

    ''' <summary>
    ''' Set while dates are written from code, so the AEModified handlers return early instead of
    ''' checking the range again and moving the bar.
    ''' </summary>
    Private mblnSettingDate As Boolean = False
    ''' <summary>
    ''' Set while the bar is selected from code, so SelChange does not write the dates back.
    ''' </summary>
    Private mblnSettingBar As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValue(True)>
    Public Property agxEnabled() As Boolean
        Get
            Return Enabled
        End Get
        Set(ByVal Value As Boolean)
            Enabled = Value
        End Set
    End Property

    Public ReadOnly Property agxStartDate() As Date
        Get
            Return mtxtStartDate.AEValue
        End Get
    End Property

    Public ReadOnly Property agxEndDate() As Date
        Get
            Return mtxtEndDate.AEValue
        End Get
    End Property

    'Prevent automatic initialization by c1flex at startup
    Protected Overrides Sub InitLayout()

    End Sub

    Public Sub agxInitializeGrid( _
            ByRef ctxStartDate As GARDENIA.AEDateEdit,
            ByRef ctxEndDate As GARDENIA.AEDateEdit,
            ByRef optAll As System.Windows.Forms.RadioButton,
            ByRef optQtr1 As System.Windows.Forms.RadioButton,
            ByRef optQtr2 As System.Windows.Forms.RadioButton,
            ByRef optQtr3 As System.Windows.Forms.RadioButton,
            ByRef optQtr4 As System.Windows.Forms.RadioButton)

        ' InitializeGrid must run first: it sets mintMonthsInYear, which InitializeCommon uses to
        ' hide quarters.
        InitializeGrid()
        mtxtStartDate = ctxStartDate
        mtxtEndDate = ctxEndDate
        moptAll = optAll
        moptQtr1 = optQtr1
        moptQtr2 = optQtr2
        moptQtr3 = optQtr3
        moptQtr4 = optQtr4
        InitializeCommon()
    End Sub

    Private Sub InitializeCommon()

        'Hide the required quarters, based on the company.
        If mintMonthsInYear < 10 Then moptQtr4.Visible = False
        ' A quarter is hidden when the year ends before that quarter's first month, e.g. a 9 month
        ' year has no month 10, so Q4 is hidden.
        If mintMonthsInYear < 7 Then moptQtr3.Visible = False
        If mintMonthsInYear < 4 Then moptQtr2.Visible = False

        mtxtStartDate.AESetup(mgrGXFiscalYears.GetRangeCurrentFiscal)
        mtxtEndDate.AESetup(mgrGXFiscalYears.GetRangeCurrentFiscal)
        ' Checking this raises CheckedChanged, which selects the whole year and sets both dates to
        ' it.
        moptAll.Checked = True      'Normally, the default is for all quarters

    End Sub

    Private Sub InitializeGrid()

        Dim llngStartMonth As Integer

        'Initialize base properties
        Cols.Count = 12
        AllowEditing = False
        AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ScrollBars = System.Windows.Forms.ScrollBars.None
        BackColor = SystemColors.Window
        BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Rows.Count = 1
        ' With no fixed row or column, every cell is a month that can be selected.
        Rows.Fixed = 0
        Cols.Fixed = 0

        'Allow the grid to show a lighter highlight color on focus,
        'so that the "un-selected" ranges clearly display.
        SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.CellRange
        FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None

        'Pretty up the styles
        Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Normal).Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
        Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Normal).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Normal).BackColor = Color.White
        Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Normal).ForeColor = Color.Black

        Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Highlight).Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
        Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Highlight).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Highlight).BackColor = Color.LightSteelBlue
        Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Highlight).ForeColor = Color.Black

        'Make the grid short enough
        Rows.Item(0).Height = 20
        Height = 22
        Width = 410


        'Populate the month names (Note: this won't work, when the fiscal year starts other than on the 1st of the month)
        Dim lclsFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetCurrentFiscalYear

        'Need this for months in year
        Me.mintMonthsInYear = CInt(DateDiff(DateInterval.Month, lclsFiscalYear.FiscalYearBegin, lclsFiscalYear.FiscalYearEnd)) + 1

        'I want this for the beginning month of the year
        If mintMonthsInYear > 12 Then mintMonthsInYear = 12

        'Note that your first month is the next month relative to
        'The fiscal year beginning date, UNLESS the day number for the
        'Beginning of the year is 1.
        llngStartMonth = lclsFiscalYear.FiscalYearBegin.Month
        ' A year starting mid-month has its first full month in the next month, e.g. a 15th of
        ' July start shows August first.
        If lclsFiscalYear.FiscalYearBegin.Day <> 1 Then
            llngStartMonth = llngStartMonth + 1
        End If

        'NOW PAY ATTENTION TO THIS.  IF YOU WANT TO PUT A HEADER ON A ROW, IT
        'MAY SEEM REASONABLE TO USE ROW[0] - ITIS A HEADER.  BUT C1ROWCOL IS
        'EQUIVALENT TO ONE-BASED.  WHAT THIS MEANS IS THAT YOU SPECIFY SET
        '(ROW(1), ...) TO SET ROW 0.  THIS IS WEIRD.  ALL OTHER ARRAY DUPES
        'ARE EQUIVALENT TO WHAT YOU WOULD THINK OF AS AN ARRAY (ARRAY (1) IS
        'THE SECOND ELEMENT.  But ROW IS DIFFERENT.
        Dim i As Integer
        For i = 0 To 11
            Cols.Item(i).Width = 34
            Cols.Item(0).Caption = i + 1
            If i <= mintMonthsInYear - 1 Then
                ' Mod 12 wraps the month index past the end of the list, e.g. start month 11 with
                ' i = 2 gives 12 Mod 12 = 0, the first entry.
                Me(0, i) = mgrGXStatic.StSList(mgrGXStatic.genmSStatic.MonthShort).Item((llngStartMonth + i - 1) Mod 12).Text
            Else
                Me.Cols(i).Visible = False
            End If
        Next i

        ' Sizes the grid to the visible columns, e.g. 12 months gives 2 + 408 = 410.
        Me.Width = 2 + (34 * Me.mintMonthsInYear)

    End Sub

    Private Sub mopt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles moptAll.CheckedChanged, moptQtr1.CheckedChanged, moptQtr2.CheckedChanged, moptQtr3.CheckedChanged, moptQtr4.CheckedChanged

        If moptAll.Checked Then

            ' 12 is clamped in SetBarAndDates to the months in the year, so a short year selects
            ' only its own months.
            SetBarAndDates(1, 12)

        ElseIf moptQtr1.Checked Then

            SetBarAndDates(1, 3)

        ElseIf moptQtr2.Checked Then

            SetBarAndDates(4, 6)

        ElseIf moptQtr3.Checked Then

            SetBarAndDates(7, 9)

        ElseIf moptQtr4.Checked Then

            SetBarAndDates(10, 12)

        End If

    End Sub

    Private Sub mctxStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtxtStartDate.AEModified
        'Note: If the Start Date is greater than the End Date, make the Start Date equal to the End Date

        If mblnSettingDate Then Exit Sub

        ' An inverted range is reported and the start date is pulled back to the end date. The bar
        ' is then moved either way.
        If mtxtStartDate.AEValue > mtxtEndDate.AEValue Then

            'Inform the user of the problem
            Call utlMsg.ShowErrorMessage(-1684872520, "", "")

            'Reset the start date
            mblnSettingDate = True
            mtxtStartDate.AEValue = mtxtEndDate.AEValue
            mblnSettingDate = False

        End If

        'Set the selection bar to the current state of the date ranges
        SetBar()

    End Sub

    Private Sub mctxEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtxtEndDate.AEModified
        'Note: If the End Date is less than the Start Date, make the End Date equal to the Start Date

        If mblnSettingDate Then Exit Sub

        If mtxtEndDate.AEValue < mtxtStartDate.AEValue Then

            'Inform the user of the problem
            Call utlMsg.ShowErrorMessage(248531739, "", "")

            'Reset the end date
            mblnSettingDate = True
            mtxtEndDate.AEValue = mtxtStartDate.AEValue
            mblnSettingDate = False

        End If

        'Set the selection bar to the current state of the date ranges
        SetBar()

    End Sub

    Private Sub SetBar()

        'Flag that it is being set, so that the SelChange event will not force things around with spin boxes.
        mblnSettingBar = True

        ' Periods are 1-based and columns 0-based, hence the - 1 on both ends.
        Call Me.Select(0, mgrGXFiscalYears.GetPeriodForDateFix(mtxtStartDate.AEValue) - 1, 0, mgrGXFiscalYears.GetPeriodForDateFix(mtxtEndDate.AEValue) - 1, True)

        ' A range that was typed in may match no quarter, so all quarter buttons are cleared.
        SetOptionsOff()

        mblnSettingBar = False

    End Sub

    Private Sub SetBarAndDates(ByVal intFrom As Integer, ByVal intTo As Integer)

        'Select the grid
        If intTo > Me.mintMonthsInYear Then
            intTo = Me.mintMonthsInYear
        End If

        mblnSettingBar = True
        Call Me.Select(0, intFrom - 1, 0, intTo - 1)
        mblnSettingBar = False

        'Remove the dates temporarily from the range controls
        mblnSettingDate = True
        mtxtStartDate.AEValue = mgrGXFiscalYears.GetPeriodBegDateFix(intFrom, Nothing)
        mtxtEndDate.AEValue = mgrGXFiscalYears.GetPeriodEndDateFix(intTo, Nothing)
        mblnSettingDate = False

    End Sub

    ''' <summary>
    ''' A month range picked by hand is not a quarter, so no quarter button stays checked.
    ''' </summary>
    Private Sub agxFlexDateGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        'Unset all radio buttons at click
        Call SetOptionsOff()
    End Sub

    Private Sub SetOptionsOff()
        ' Each change raises CheckedChanged. With none checked, mopt_CheckedChanged changes
        ' nothing.
        moptAll.Checked = False
        moptQtr1.Checked = False
        moptQtr2.Checked = False
        moptQtr3.Checked = False
        moptQtr4.Checked = False
    End Sub

    Private Sub agxFlexDateGrid_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SelChange
        Dim lc1cr As C1.Win.C1FlexGrid.CellRange
        Dim lintEndMonth As Integer

        If mblnSettingBar Then Exit Sub

        lc1cr = Me.Selection
        lintEndMonth = lc1cr.c2 + 1

        ' A drag into the hidden columns is cut back to the last month. mblnSettingBar stays False
        ' here, so if this Select raises SelChange again, the clamped range takes the Else branch
        ' and sets the dates.
        If lintEndMonth > mintMonthsInYear Then

            lintEndMonth = mintMonthsInYear
            Me.Select(0, lc1cr.c1, 0, lintEndMonth - 1)

        Else

            'Make the associated date ranges spin boxes take on these values
            mblnSettingDate = True
            mtxtStartDate.AEValue = mgrGXFiscalYears.GetPeriodBegDateFix(lc1cr.c1 + 1, Nothing)
            mtxtEndDate.AEValue = mgrGXFiscalYears.GetPeriodEndDateFix(lintEndMonth, Nothing)
            mblnSettingDate = False

        End If
    End Sub


End Class
