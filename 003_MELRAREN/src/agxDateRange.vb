' A composite date-range picker: a combo of named ranges (months, current or previous fiscal year
' and quarters, all dates, as-at) drives a From and a To date picker, and each picker has a label
' twin that shows its value when the picker is not editable. Setup runs from OnLoad, AESetup or
' agxSetupControl and completes only once a database connection exists: it loads strings and
' labels, builds the combo list, bounds the pickers and selects the current fiscal year. A new
' combo selection is first checked by CanSelectItem in EditValueChanging, which can cancel it.
' Once the value is committed, SetDatePickers fills the dates, reading the quarter end that
' CanSelectItem left in mdteShortenedQuarterTo. AEValueList saves and restores the selection as a
' comma-separated string, and changes to either picker raise agxDatesChanged.
Option Explicit On
Option Strict On

Imports DevExpress.XtraEditors.Controls

Friend Class agxDateRange
#Region "Declarations"

    'Working
    Private mlstDateRanges As New List(Of GARDENIA.AEListItemInteger)
    ''' <summary>
    ''' Set by CanSelectItem when it refuses a range and cleared at the start of each check;
    ''' EditValueChanging shows it only when it is non-empty.
    ''' </summary>
    Private mstrErrorMessage As String = String.Empty
    ''' <summary>
    ''' Set by CanSelectItem to the fiscal year end when a quarter's computed end falls outside that
    ''' year. Example: a year running 1 Jan to 31 Aug gives Q3 as 1 Jul to 30 Sep, so the end
    ''' becomes 31 Aug. SetDatePickers' quarter cases read it, and it stays set until the next
    ''' CanSelectItem call.
    ''' </summary>
    Private mdteShortenedQuarterTo As Date? = Nothing 'Holds Quarters shortened to End Of Month when necessary
    'User Settings
    Private mblnRestrictToCurrentFiscal As Boolean = False
    ''' <summary>
    ''' Setup-time only: when true, LoadCombos puts AsAt at the top of the list.
    ''' </summary>
    Private mblnIncludeAsAt As Boolean = False
    ''' <summary>
    ''' Becomes true only when setup ran with a connection, so a setup call made while disconnected
    ''' is retried by the next call.
    ''' </summary>
    Private mblnInitialized As Boolean = False 'Ensure things are set up just once
    ''' <summary>
    ''' Controls whether the previous-fiscal-year items are offered and whether AllDates starts at
    ''' the least recent fiscal year or at the first valid one.
    ''' </summary>
    Private mblnShowHiddenYear As Boolean = True

    ''' <summary>
    ''' Written as the first field of AEValueList; the setter ignores any string that carries
    ''' another version.
    ''' </summary>
    Private Const mcstrValueListVersion As Integer = 1
#End Region

#Region "Properties"
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property AEValueList() As String
        Get
            ' Nine fields: version, range ID, From year/month/day, To year/month/day, current
            ' fiscal year ID. The setter reads them by these positions, so their order must stay
            ' in step with it.
            Return String.Join(",", _
            mcstrValueListVersion.ToString, _
            cboDateRange.AEValue.ToString, _
            dtpFrom.AEValue.Year.ToString, _
            dtpFrom.AEValue.Month.ToString, _
            dtpFrom.AEValue.Day.ToString, _
            dtpTo.AEValue.Year.ToString, _
            dtpTo.AEValue.Month.ToString, _
            dtpTo.AEValue.Day.ToString, _
            mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearID)

        End Get
        Set(value As String)
            ' Any malformed input (too few fields, non-numeric text, an impossible date) throws
            ' and is ignored. A range already applied by agxTrySet stays applied even if the
            ' Custom dates that follow fail to parse.
            Try
                If value = String.Empty Then Return
                Dim oValues() As String = value.Split(","c)
                If oValues.Length = 0 Then Return
                'Don't touch values if version is not the expected version
                Select Case CType(oValues(0), Integer)
                    Case mcstrValueListVersion     'Expected
                        'Check selected date range
                        Dim oRange As menmDateRanges = CType(oValues(1), menmDateRanges)
                        If Not agxTrySet(oRange) Then Return
                        ' Only Custom restores stored dates; every other range keeps the dates it
                        ' derives itself, so the stored dates are ignored.
                        If oRange = menmDateRanges.Custom Then
                            'Only restore dates saved in the current fiscal year
                            Dim dteFrom As New Date(CType(oValues(2), Integer), CType(oValues(3), Integer), CType(oValues(4), Integer))
                            Dim dteTo As New Date(CType(oValues(5), Integer), CType(oValues(6), Integer), CType(oValues(7), Integer))
                            ' Both dates are parsed before this test, so an invalid date throws
                            ' even when the year would have been rejected. Dates saved in a
                            ' different fiscal year are dropped, but the combo stays on Custom.
                            If oValues(8) <> mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearID Then Return
                            agxDateFrom = dteFrom
                            agxDateTo = dteTo
                        End If
                End Select
            Catch ex As Exception
                'Do nothing
            End Try
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property agxDateFrom() As Date
        Get
            ' Passes straight through to the From picker; the To property below does the same with
            ' the To picker.
            Return dtpFrom.AEValue
        End Get
        Set(ByVal value As Date)
            dtpFrom.AEValue = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property agxDateTo() As Date
        Get
            Return dtpTo.AEValue
        End Get
        Set(ByVal value As Date)
            dtpTo.AEValue = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property agxRestrictToCurrentFiscal() As Boolean
        Get
            Return mblnRestrictToCurrentFiscal
        End Get
        Set(ByVal value As Boolean)
            mblnRestrictToCurrentFiscal = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property agxIncludeAsAt() As Boolean
        Get
            Return mblnIncludeAsAt
        End Get
        Set(ByVal value As Boolean)
            mblnIncludeAsAt = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property agxDateRange() As GARDENIA.AEDateRange
        Get
            ' Builds a new range object from the two pickers on every read, so later changes to
            ' the control do not alter a range already returned.
            Return New GARDENIA.AEDateRange() With {.StartDate = dtpFrom.AEValue, _
                                               .EndDate = dtpTo.AEValue}
        End Get
    End Property

#End Region

#Region "Public Methods"
    ''' <summary>
    ''' This overload only records the flag and does not run setup, so call it before setup for
    ''' LoadCombos and SetDatePickers to see the value.
    ''' </summary>
    Public Sub agxSetupControl(ByVal blnShowHiddenYear As Boolean)
        mblnShowHiddenYear = blnShowHiddenYear
    End Sub

    ''' <summary>
    ''' After the first successful setup, repeat calls do nothing.
    ''' </summary>
    Public Sub agxSetupControl()
        SetupControl()
    End Sub

    ''' <summary>
    ''' If no connection exists at load time, setup is left to a later call to AESetup or
    ''' agxSetupControl.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        SetupControl()
    End Sub

    Public Sub AESetup()
        SetupControl()
    End Sub

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' LoadCombos must run before SetControls, because SetControls selects CurrentFiscalYear and
    ''' that item must already be in the list.
    ''' </summary>
    Private Sub SetupControl()
        'Initialize - setup combos etc
        If Not mblnInitialized AndAlso utlGXDatabase.IsConnected Then
            SetGuiStrings()
            lblFromDate.AEInitialize()
            lblToDate.AEInitialize()
            LoadCombos()
            SetControls()
            mblnInitialized = True
        End If
    End Sub

    Private Sub SetGuiStrings()
        ' Captions come from message IDs resolved by utlMsg.
        lblDateRange.agxText = utlMsg.GetString(-289439492)
        lblFrom.agxText = utlMsg.GetString(-2116646061)
        lblTo.agxText = utlMsg.GetString(-437900314)
    End Sub

    ''' <summary>
    ''' The order of these Add calls is the dropdown order. Unrestricted gives 9 items, or 14 with
    ''' the previous-year items, plus one for AsAt. Restricted gives Custom and the current year
    ''' with its four quarters (6 items), plus AsAt if included.
    ''' </summary>
    Private Sub LoadCombos()
        'Add the date ranges to the dropdown
        mlstDateRanges.Clear()

        If mblnIncludeAsAt Then
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.AsAt), utlMsg.GetString(1662727943)))
        End If

        If Not mblnRestrictToCurrentFiscal Then
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.Custom), utlMsg.GetString(-1427409137)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentMonth), utlMsg.GetString(-117282179)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.LastMonth), utlMsg.GetString(-1586393074)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalYear), utlMsg.GetString(-316661694)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalQ1), utlMsg.GetString(-1826410409)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalQ2), utlMsg.GetString(-1826410408)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalQ3), utlMsg.GetString(-1826410407)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalQ4), utlMsg.GetString(-1826410414)))
            ' Previous-year items are added when the hidden year is shown or when
            ' mgrGXFiscalYears.IsCurrentFirstValid is false. When they are left out, CanSelectItem
            ' also refuses them from code.
            If mblnShowHiddenYear Or (Not mgrGXFiscalYears.IsCurrentFirstValid) Then
                mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.LastFiscalYear), utlMsg.GetString(-89514053)))
                mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.LastFiscalQ1), utlMsg.GetString(1584178748)))
                mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.LastFiscalQ2), utlMsg.GetString(1987463275)))
                mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.LastFiscalQ3), utlMsg.GetString(421379334)))
                mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.LastFiscalQ4), utlMsg.GetString(1180894221)))
            End If
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.AllDates), utlMsg.GetString(-756701281)))
        Else
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.Custom), utlMsg.GetString(-1427409137)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalYear), utlMsg.GetString(-316661694)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalQ1), utlMsg.GetString(-1826410409)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalQ2), utlMsg.GetString(-1826410408)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalQ3), utlMsg.GetString(-1826410407)))
            mlstDateRanges.Add(New GARDENIA.AEListItemInteger(CInt(menmDateRanges.CurrentFiscalQ4), utlMsg.GetString(-1826410414)))
        End If
        cboDateRange.AESetup(mlstDateRanges, True)
    End Sub

    ''' <summary>
    ''' Decides whether a range may be selected and records two results for later steps:
    ''' mstrErrorMessage for the warning and mdteShortenedQuarterTo for SetDatePickers. It only
    ''' computes dates to test them and never touches the pickers.
    ''' </summary>
    Private Function CanSelectItem(ByVal enm As agxDateRange.menmDateRanges) As Boolean
        'Clear info from last attempt
        mstrErrorMessage = String.Empty
        mdteShortenedQuarterTo = Nothing

        'Find combo entry for this item, validate by range codes, MINIMAL DEPENDENCIES
        Dim oItem As GARDENIA.AEListItemInteger = mlstDateRanges.Find(Function(x) x.ID = CType(enm, Integer))
        If oItem Is Nothing Then
            Return False
        End If

        Dim dteStart As Date
        Dim dteEnd As Date
        ' Stays Nothing for the month, all-dates, as-at and custom cases, which skips the
        ' containment test after the Select.
        Dim oFiscal As clsGXFiscalYears = Nothing 'Usually defined in select case below
        Select Case enm
            ' Both ends must lie in some fiscal year, including a historical one. The refusal text
            ' is read from glbError after the failed check.
            Case menmDateRanges.CurrentMonth
                Dim dteNow As Date = Date.Now
                dteStart = New Date(dteNow.Year, dteNow.Month, 1)
                ' The first of the next month minus one day gives the month's last day; February
                ' 2024 gives 1 Mar - 1 = 29 Feb.
                dteEnd = dteStart.AddMonths(1).AddDays(-1)
                If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dteStart) Then
                    mstrErrorMessage = glbError.ErrorMessage
                    Return False
                End If
                If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dteEnd) Then
                    mstrErrorMessage = glbError.ErrorMessage
                    Return False
                End If
            Case menmDateRanges.LastMonth
                Dim dteNow As Date = Date.Now
                ' AddMonths handles the year rollover: on 15 Jan 2024 the start is 1 Dec 2023 and
                ' the end is 31 Dec 2023.
                dteStart = New Date(dteNow.Year, dteNow.Month, 1).AddMonths(-1)
                dteEnd = dteStart.AddMonths(1).AddDays(-1)
                If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dteStart) Then
                    mstrErrorMessage = glbError.ErrorMessage
                    Return False
                End If
                If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dteEnd) Then
                    mstrErrorMessage = glbError.ErrorMessage
                    Return False
                End If

            ' Each quarter is a 3-month block from FiscalYearBegin, but Q4 ends at FiscalYearEnd
            ' rather than 3 months later. Example with a 1 Apr 2023 start: Q2 runs 1 Jul to 30 Sep
            ' 2023.
            Case menmDateRanges.CurrentFiscalQ1, menmDateRanges.CurrentFiscalQ2, menmDateRanges.CurrentFiscalQ3, menmDateRanges.CurrentFiscalQ4
                ' The current year here comes from mgrGXBusinessInformation.Settings, while
                ' AEValueList stamps the ID from mgrGXFiscalYears.GetCurrentFiscalYear.
                oFiscal = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
                Select Case enm
                    Case menmDateRanges.CurrentFiscalQ1
                        dteStart = oFiscal.FiscalYearBegin
                        dteEnd = dteStart.AddMonths(3).AddDays(-1)
                    Case menmDateRanges.CurrentFiscalQ2
                        dteStart = oFiscal.FiscalYearBegin.AddMonths(3)
                        dteEnd = dteStart.AddMonths(3).AddDays(-1)
                    Case menmDateRanges.CurrentFiscalQ3
                        dteStart = oFiscal.FiscalYearBegin.AddMonths(6)
                        dteEnd = dteStart.AddMonths(3).AddDays(-1)
                    Case menmDateRanges.CurrentFiscalQ4
                        dteStart = oFiscal.FiscalYearBegin.AddMonths(9)
                        dteEnd = oFiscal.FiscalYearEnd
                End Select

            Case menmDateRanges.LastFiscalYear, menmDateRanges.LastFiscalQ1, menmDateRanges.LastFiscalQ2, menmDateRanges.LastFiscalQ3, menmDateRanges.LastFiscalQ4
                ' The year before the current one; if there is none, these ranges are refused with
                ' a message.
                oFiscal = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear)
                'No previous year to select from
                If oFiscal Is Nothing Then
                    mstrErrorMessage = utlMsg.GetString(-307026541)
                    Return False
                End If
                Select Case enm
                    Case menmDateRanges.LastFiscalYear
                        dteStart = oFiscal.FiscalYearBegin
                        dteEnd = oFiscal.FiscalYearEnd
                    Case menmDateRanges.LastFiscalQ1
                        dteStart = oFiscal.FiscalYearBegin
                        dteEnd = dteStart.AddMonths(3).AddDays(-1)
                    Case menmDateRanges.LastFiscalQ2
                        dteStart = oFiscal.FiscalYearBegin.AddMonths(3)
                        dteEnd = dteStart.AddMonths(3).AddDays(-1)
                    Case menmDateRanges.LastFiscalQ3
                        dteStart = oFiscal.FiscalYearBegin.AddMonths(6)
                        dteEnd = dteStart.AddMonths(3).AddDays(-1)
                    Case menmDateRanges.LastFiscalQ4
                        dteStart = oFiscal.FiscalYearBegin.AddMonths(9)
                        dteEnd = oFiscal.FiscalYearEnd
                End Select

            ' Both ends span from the least recent to the most recent fiscal year. oFiscal stays
            ' Nothing, so no containment test follows and a loaded item passes.
            Case menmDateRanges.AllDates, menmDateRanges.AsAt
                dteStart = mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin
                dteEnd = mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd

            ' Custom has no derived dates, so it passes once it is found in the list.
            Case Else
                'Custom/none - do nothing, tests complete

        End Select

        'If we have a fiscal year to test, test it
        If oFiscal IsNot Nothing Then
            If Not oFiscal.ContainsDate(dteStart) Then
                mstrErrorMessage = utlMsg.GetString(873074025)
                Return False
            End If
            If Not oFiscal.ContainsDate(dteEnd) Then
                mdteShortenedQuarterTo = oFiscal.FiscalYearEnd
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Pickers are bounded to the current fiscal year when restricted, otherwise to all fiscal
    ''' years. The combo then defaults to CurrentFiscalYear, an item present in both lists.
    ''' </summary>
    Private Sub SetControls()
        If mblnRestrictToCurrentFiscal Then
            dtpFrom.AESetup(mgrGXFiscalYears.GetRangeCurrentFiscal)
            dtpTo.AESetup(mgrGXFiscalYears.GetRangeCurrentFiscal)
        Else
            dtpFrom.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
            dtpTo.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
        End If

        'Default setup
        cboDateRange.AEValue = menmDateRanges.CurrentFiscalYear
        SetDatePickers()
    End Sub

    ''' <summary>
    ''' Fills the pickers from the committed combo value and chooses which dates are editable.
    ''' Quarter ranges depend on mdteShortenedQuarterTo from the CanSelectItem run that approved
    ''' this value, so this must run after that check.
    ''' </summary>
    Private Sub SetDatePickers()
        Select Case CType(cboDateRange.AEValue, menmDateRanges)
            ' As-at fixes From at the earliest fiscal year's start and leaves only To editable,
            ' starting at the current fiscal year end.
            Case menmDateRanges.AsAt
                SetFromDateEnabled(False)
                SetToDateEnabled(True)

                Dim oFY As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
                dtpFrom.AEValue = mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin
                dtpTo.AEValue = oFY.FiscalYearEnd
                oFY = Nothing

            ' Both dates are reset to the current fiscal year each time Custom is chosen, so
            ' specific Custom dates must be written after selecting it, as the AEValueList setter
            ' does.
            Case menmDateRanges.Custom
                SetFromDateEnabled(True)
                SetToDateEnabled(True)

                Dim oFY As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
                dtpFrom.AEValue = oFY.FiscalYearBegin
                dtpTo.AEValue = oFY.FiscalYearEnd
                oFY = Nothing

            Case Else
                'Any set
                SetFromDateEnabled(False)
                SetToDateEnabled(False)

                Select Case CType(cboDateRange.AEValue, menmDateRanges)
                    Case menmDateRanges.CurrentMonth
                        Dim dteNow As Date = Date.Now
                        dtpFrom.AEValue = New Date(dteNow.Year, dteNow.Month, 1)
                        dtpTo.AEValue = dtpFrom.AEValue.AddMonths(1).AddDays(-1)

                    Case menmDateRanges.LastMonth
                        Dim dteNow As Date = Date.Now
                        dtpFrom.AEValue = (New Date(dteNow.Year, dteNow.Month, 1)).AddMonths(-1)
                        dtpTo.AEValue = dtpFrom.AEValue.AddMonths(1).AddDays(-1)

                    ' The first valid fiscal year replaces the least recent one when the hidden
                    ' year is not shown.
                    Case menmDateRanges.AllDates
                        'we can select 3 years, includes unavailable historical year
                        If mblnShowHiddenYear Then
                            dtpFrom.AEValue = mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin
                            dtpTo.AEValue = mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd
                        Else
                            dtpFrom.AEValue = mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin
                            dtpTo.AEValue = mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd
                        End If

                    Case menmDateRanges.CurrentFiscalYear
                        Dim oFY As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
                        dtpFrom.AEValue = oFY.FiscalYearBegin
                        dtpTo.AEValue = oFY.FiscalYearEnd
                        oFY = Nothing

                    Case menmDateRanges.CurrentFiscalQ1
                        Dim oFY As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
                        dtpFrom.AEValue = oFY.FiscalYearBegin
                        ' A trimmed end recorded by CanSelectItem takes precedence over the normal
                        ' 3-month quarter end.
                        If mdteShortenedQuarterTo.HasValue Then
                            dtpTo.AEValue = mdteShortenedQuarterTo.Value
                        Else
                            dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
                        End If
                        oFY = Nothing

                    Case menmDateRanges.CurrentFiscalQ2
                        Dim oFY As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
                        dtpFrom.AEValue = oFY.FiscalYearBegin.AddMonths(3)
                        If mdteShortenedQuarterTo.HasValue Then
                            dtpTo.AEValue = mdteShortenedQuarterTo.Value
                        Else
                            dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
                        End If
                        oFY = Nothing

                    Case menmDateRanges.CurrentFiscalQ3
                        Dim oFY As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
                        dtpFrom.AEValue = oFY.FiscalYearBegin.AddMonths(6)
                        If mdteShortenedQuarterTo.HasValue Then
                            dtpTo.AEValue = mdteShortenedQuarterTo.Value
                        Else
                            dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
                        End If
                        oFY = Nothing

                    Case menmDateRanges.CurrentFiscalQ4
                        Dim oFY As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
                        dtpFrom.AEValue = oFY.FiscalYearBegin.AddMonths(9)
                        If mdteShortenedQuarterTo.HasValue Then
                            dtpTo.AEValue = mdteShortenedQuarterTo.Value
                        Else
                            dtpTo.AEValue = oFY.FiscalYearEnd
                        End If
                        oFY = Nothing

                    Case menmDateRanges.LastFiscalYear
                        Dim oFY As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear)
                        ' With no previous year, the pickers keep their old dates. CanSelectItem
                        ' refuses this case first, so it is reached only if the value bypassed
                        ' that check.
                        If oFY Is Nothing Then Exit Select
                        With oFY
                            dtpFrom.AEValue = .FiscalYearBegin
                            dtpTo.AEValue = .FiscalYearEnd
                        End With

                    Case menmDateRanges.LastFiscalQ1
                        Dim oFY As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear)
                        If oFY Is Nothing Then Exit Select
                        With oFY
                            dtpFrom.AEValue = .FiscalYearBegin
                            If mdteShortenedQuarterTo.HasValue Then
                                dtpTo.AEValue = mdteShortenedQuarterTo.Value
                            Else
                                dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
                            End If
                        End With

                    Case menmDateRanges.LastFiscalQ2
                        Dim oFY As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear)
                        If oFY Is Nothing Then Exit Select
                        With oFY
                            dtpFrom.AEValue = .FiscalYearBegin.AddMonths(3)
                            If mdteShortenedQuarterTo.HasValue Then
                                dtpTo.AEValue = mdteShortenedQuarterTo.Value
                            Else
                                dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
                            End If
                        End With

                    Case menmDateRanges.LastFiscalQ3
                        Dim oFY As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear)
                        If oFY Is Nothing Then Exit Select
                        With oFY
                            dtpFrom.AEValue = .FiscalYearBegin.AddMonths(6)
                            If mdteShortenedQuarterTo.HasValue Then
                                dtpTo.AEValue = mdteShortenedQuarterTo.Value
                            Else
                                dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
                            End If
                        End With

                    Case menmDateRanges.LastFiscalQ4
                        Dim oFY As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear)
                        If oFY Is Nothing Then Exit Select
                        With oFY
                            dtpFrom.AEValue = .FiscalYearBegin.AddMonths(9)
                            If mdteShortenedQuarterTo.HasValue Then
                                dtpTo.AEValue = mdteShortenedQuarterTo.Value
                            Else
                                dtpTo.AEValue = .FiscalYearEnd
                            End If
                        End With

                End Select
        End Select

    End Sub

    ''' <summary>
    ''' The combo follows the control's Enabled state. From is editable only for Custom and To for
    ''' Custom or AsAt, the same rules SetDatePickers applies.
    ''' </summary>
    Protected Overrides Sub OnEnabledChanged(e As System.EventArgs)
        MyBase.OnEnabledChanged(e)
        Dim blnCustom As Boolean = CType(cboDateRange.AEValue, menmDateRanges) = menmDateRanges.Custom
        Dim blnAsAt As Boolean = CType(cboDateRange.AEValue, menmDateRanges) = menmDateRanges.AsAt
        'Deal with disabling
        cboDateRange.Enabled = Me.Enabled
        SetFromDateEnabled(Me.Enabled And blnCustom)
        SetToDateEnabled(Me.Enabled And (blnCustom Or blnAsAt))
    End Sub

#End Region

    ''' <summary>
    ''' Raised whenever either picker is modified, with that picker as the sender.
    ''' </summary>
    Public Event agxDatesChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#Region "Control Level Code"

    ''' <summary>
    ''' Runs before the new value is committed; setting Cancel keeps the previous selection. With no
    ''' connection, nothing is checked and the change goes through.
    ''' </summary>
    Private Sub cboDateRange_EditValueChanging(sender As Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles cboDateRange.EditValueChanging
        If Not utlGXDatabase.IsConnected Then Return
        Dim enmSelected As agxDateRange.menmDateRanges = DirectCast(e.NewValue, agxDateRange.menmDateRanges)
        If Not CanSelectItem(enmSelected) Then
            'Prevent the selection
            If mstrErrorMessage.Length > 0 Then
                utlMsg.ShowMessage(mstrErrorMessage, , utlMsg.MessageButtons.OK, utlMsg.MessageIcons.Warning)
            End If
            e.Cancel = True
            Return
        End If

    End Sub

    ''' <summary>
    ''' Runs after the change is committed, so the pickers reflect the range that CanSelectItem
    ''' accepted.
    ''' </summary>
    Private Sub cboDateRange_AEModified(sender As Object, e As System.EventArgs) Handles cboDateRange.AEModified
        SetDatePickers()
    End Sub

    Private Sub dtpFrom_To_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpFrom.AEModified, dtpTo.AEModified
        RaiseEvent agxDatesChanged(sender, e)
    End Sub

#End Region

#Region "Analyst Level"
    ''' <summary>
    ''' These values are stored in the combo and in AEValueList's second field, so renumbering them
    ''' would misread saved strings.
    ''' </summary>
    Friend Enum menmDateRanges
        Custom = 0
        CurrentMonth = 1
        LastMonth = 2
        CurrentFiscalYear = 3
        CurrentFiscalQ1 = 4
        CurrentFiscalQ2 = 5
        CurrentFiscalQ3 = 6
        CurrentFiscalQ4 = 7
        LastFiscalYear = 8
        LastFiscalQ1 = 9
        LastFiscalQ2 = 10
        LastFiscalQ3 = 11
        LastFiscalQ4 = 12
        AllDates = 13
        AsAt = 14
    End Enum

    ''' <summary>
    ''' Selects a range from code using the same check as a user pick. A refusal returns False
    ''' without showing the message.
    ''' </summary>
    Friend Function agxTrySet(enmValue As menmDateRanges) As Boolean
        If Not CanSelectItem(enmValue) Then
            Return False
        Else
            cboDateRange.AEValue = CType(enmValue, Integer)
            Return True
        End If
    End Function

    ''' <summary>
    ''' If AsAt cannot be selected, for example because it was not loaded, the combo stays enabled;
    ''' passing False re-enables the combo without changing the range.
    ''' </summary>
    Friend Sub agxAsAtOnly(blnTrue As Boolean)
        If blnTrue Then
            If agxTrySet(menmDateRanges.AsAt) Then
                cboDateRange.Enabled = False
            End If
        Else
            cboDateRange.Enabled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The picker and its label swap visibility, so exactly one of the two is shown: the picker
    ''' when editable, otherwise the label with its text.
    ''' </summary>
    Private Sub SetFromDateEnabled(ByVal blnEnabled As Boolean)
        'The enable property is overriden, only set the visibility
        dtpFrom.Visible = blnEnabled
        lblFromDate.Visible = Not blnEnabled
    End Sub

    Private Sub SetToDateEnabled(ByVal blnEnabled As Boolean)
        'The enable property is overriden, only set the visibility
        dtpTo.Visible = blnEnabled
        lblToDate.Visible = Not blnEnabled
    End Sub

    ''' <summary>
    ''' Copies the picker's text into its label on every change, so a hidden picker's date is still
    ''' displayed; dtpFrom_To_ValueChanged handles the same event.
    ''' </summary>
    Private Sub dtpFrom_AEModified(sender As Object, e As System.EventArgs) Handles dtpFrom.AEModified
        lblFromDate.Text = dtpFrom.Text
    End Sub

    Private Sub dtpTo__AEModified(sender As Object, e As System.EventArgs) Handles dtpTo.AEModified
        lblToDate.Text = dtpTo.Text
    End Sub

End Class
