' Provides a date-range picker that offers named ranges (months, fiscal years and quarters, all
' dates, as at) plus a custom span, shown as a combo above From and To pickers. Setup runs once,
' on load or on an explicit call, and only when the database is connected. It fills the option
' list from the restriction flags, sets the pickers' allowed ranges, selects the current fiscal
' year and writes its dates. Each later choice first goes through CanSelectItem in the changing
' handler, which can veto it with a warning and records a shortened quarter end. SetDatePickers
' then reads that end while writing the dates. Picker edits raise agxDatesChanged, and AEValueList
' saves and restores the selection as a comma-separated string.
Imports System.Collections.Generic
Imports DevExpress.XtraEditors.Controls

''' <summary>
''' The flags that shape the option list must be set before setup runs, because LoadCombos reads
''' them once and mblnInitialized blocks any second setup.
''' </summary>
Friend Class agxDateRangeWide
#Region "Enums"
  ''' <summary>
  ''' The numeric values are written into AEValueList and read back with CType, so changing a number
  ''' would make saved strings select a different range.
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
#End Region 'Enums

#Region "Events"
  ''' <summary>
  ''' Raised whenever either picker reports a modification; sender is the picker that changed, not
  ''' this control.
  ''' </summary>
  Public Event agxDatesChanged(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region "Fields"
''' <summary>
''' Options currently offered in the combo; CanSelectItem looks choices up here, so a range left out
''' by LoadCombos can never be selected.
''' </summary>
Private mlstDateRanges As New List(Of GARDENIA.AEListItemInteger)
''' <summary>
''' Warning text set by CanSelectItem when it refuses a range and shown by the changing handler;
''' cleared at the start of each check.
''' </summary>
Private mstrErrorMessage As String = String.Empty
''' <summary>
''' Year end to use instead of the computed quarter end when that end falls outside its fiscal year;
''' set by CanSelectItem and read by SetDatePickers for quarter ranges.
''' </summary>
Private mdteShortenedQuarterTo As Date? = Nothing
Private mblnRestrictToCurrentFiscal As Boolean = False
Private mblnIncludeAsAt As Boolean = False
''' <summary>
''' Makes SetupControl do its work only once, however many of the setup entry points call it.
''' </summary>
Private mblnInitialized As Boolean = False
''' <summary>
''' When False and the current fiscal year is the first valid one, the last fiscal year options are
''' left out; when False, All dates also starts at the first valid year.
''' </summary>
Private mblnShowHiddenYear As Boolean = True
#End Region


#Region "Constants"
  ''' <summary>
  ''' Written as the first field of AEValueList; the setter only accepts strings whose first field
  ''' is 1.
  ''' </summary>
  Private Const mcstrValueListVersion As Integer = 1
#End Region

#Region "Properties"
  <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  <System.ComponentModel.Browsable(False)> _
  Public Property AEValueList() As String
    Get
      ' Fields in order: version, selected range ID, From year, month, day, To year, month, day,
      ' current fiscal year ID. Dates are stored as numeric parts, so reading them back does not
      ' depend on a date format; for example 1 July 2023 to 30 June 2024 under Custom gives
      ' 1,0,2023,7,1,2024,6,30 followed by the year ID.
      Dim strList As String = String.Join(",", _
        {mcstrValueListVersion.ToString, _
         cboDateRange.AEValue.ToString, _
         dtpFrom.AEValue.Year.ToString, _
         dtpFrom.AEValue.Month.ToString, _
         dtpFrom.AEValue.Day.ToString, _
         dtpTo.AEValue.Year.ToString, _
         dtpTo.AEValue.Month.ToString, _
         dtpTo.AEValue.Day.ToString, _
         mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearID})

      Return strList

    End Get
    Set(ByVal strValue As String)
      ' Any parse failure, such as a non-numeric field, too few fields or an impossible date,
      ' lands in the Catch and leaves the current selection as it was.
      Try

        If strValue = String.Empty Then Exit Property

        Dim arrValues() As String = strValue.Split(","c)
        If arrValues.Length = 0 Then Exit Property

        Dim intListVersion As Integer = CInt(arrValues(0))
        If intListVersion <> 1 Then Exit Property

        ' The range is applied through agxTrySet, so a value not in the current option list, or
        ' one CanSelectItem rejects, stops the restore here.
        Dim enmSelectedDateRange As menmDateRanges = CType(CInt(arrValues(1)), menmDateRanges)
        'Check the selected option is recognised
        If Not agxTrySet(enmSelectedDateRange) Then Exit Property

        ' Only Custom carries meaningful saved dates; every other range gets its dates from the
        ' fiscal data when selected.
        If enmSelectedDateRange = menmDateRanges.Custom Then
          Dim datFrom As New Date(CInt(arrValues(2)), CInt(arrValues(3)), CInt(arrValues(4)))
          Dim datTo As New Date(CInt(arrValues(5)), CInt(arrValues(6)), CInt(arrValues(7)))
          Dim strSavedFiscalYearID As String = arrValues(8)

          'Dates in our system are tied to a specific fiscal year, so the dates must
          'still correspond with the dates in the fiscal year being saved over...
          'thus we only set them if the fiscal years match otherwise we leave as they
          'should be...
          Dim pobjFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetCurrentFiscalYear
          ' When the IDs differ, the pickers keep the dates they already hold.
          If strSavedFiscalYearID = pobjFiscalYear.FiscalYearID Then
            Me.agxDateFrom = datFrom
            Me.agxDateTo = datTo
          End If
        End If

      Catch ex As Exception
        'Don't set the value, leave as default

      End Try
    End Set
  End Property

  <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  <System.ComponentModel.Browsable(False)> _
  Public Property agxDateFrom() As Date
    Get
      Return dtpFrom.AEValue
    End Get
    Set(ByVal value As Date)
      dtpFrom.AEValue = value
    End Set
  End Property

  <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  <System.ComponentModel.Browsable(False)> _
  Public Property agxDateTo() As Date
    Get
      Return dtpTo.AEValue
    End Get
    Set(ByVal value As Date)
      dtpTo.AEValue = value
    End Set
  End Property

  ''' <summary>
  ''' Read only by LoadCombos, so it must be set before setup; changing it afterwards does not
  ''' rebuild the list.
  ''' </summary>
  <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  <System.ComponentModel.Browsable(False)> _
  Public Property agxRestrictToCurrentFiscal() As Boolean
    Get
      Return mblnRestrictToCurrentFiscal
    End Get
    Set(ByVal value As Boolean)
      mblnRestrictToCurrentFiscal = value
    End Set
  End Property

  ''' <summary>
  ''' Read only by LoadCombos, so it must be set before setup for As at to appear in the list.
  ''' </summary>
  <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  <System.ComponentModel.Browsable(False)> _
  Public Property agxIncludeAsAt() As Boolean
    Get
      Return mblnIncludeAsAt
    End Get
    Set(ByVal value As Boolean)
      mblnIncludeAsAt = value
    End Set
  End Property

  <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  <System.ComponentModel.Browsable(False)> _
  Public ReadOnly Property agxDateRange() As GARDENIA.AEDateRange
    Get
      ' Returns a new object on each call, holding the two picker dates as they are at that
      ' moment.
      Dim objDateRange As New GARDENIA.AEDateRange With
      {
        .StartDate = dtpFrom.AEValue,
        .EndDate = dtpTo.AEValue
      }
      Return objDateRange
    End Get
  End Property

#End Region

#Region "Setup"
  ''' <summary>
  ''' Only stores the flag; it affects the option list and All dates only if called before
  ''' SetupControl runs.
  ''' </summary>
  Public Sub agxSetupControl(ByVal blnShowHiddenYear As Boolean)
    mblnShowHiddenYear = blnShowHiddenYear
  End Sub

  Public Sub agxSetupControl()
    SetupControl()
  End Sub

  ''' <summary>
  ''' Setup also runs on load, so after an earlier explicit setup this call does nothing because of
  ''' mblnInitialized.
  ''' </summary>
  Protected Overrides Sub OnLoad(e As EventArgs)
    MyBase.OnLoad(e)
    SetupControl()
  End Sub

  Public Sub AESetup()
    SetupControl()
  End Sub

  Private Sub SetupControl()
    ' Without a database connection nothing is set up and mblnInitialized stays False, so a later
    ' call to any setup entry point can try again.
    If mblnInitialized OrElse (Not utlGXDatabase.IsConnected) Then Exit Sub

    SetGuiStrings()
    lblFromDate.AEInitialize()
    lblToDate.AEInitialize()

    ' LoadCombos must come before SetControls, because SetControls selects a value in the combo
    ' that LoadCombos fills.
    LoadCombos()
    SetControls()

    mblnInitialized = True
  End Sub

  ''' <summary>
  ''' Label captions come from the message lookup by numeric ID.
  ''' </summary>
  Private Sub SetGuiStrings()
    lblDateRange.agxText = utlMsg.GetString(-289439492, "", "", "")
    lblFrom.agxText = utlMsg.GetString(-2116646061, "", "", "")
    lblTo.agxText = utlMsg.GetString(-437900314, "", "", "")
  End Sub

'Adds the list items
  Private Sub LoadCombos()
    mlstDateRanges.Clear()

    ' As at, when enabled, is listed first in either mode.
    If mblnIncludeAsAt Then
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.AsAt, utlMsg.GetString(1662727943, "", "", "")))
    End If

    ' In restricted mode only Custom and the current fiscal year and its quarters are offered,
    ' which matches the current-fiscal limits SetControls puts on the pickers.
    If Not mblnRestrictToCurrentFiscal Then
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.Custom, utlMsg.GetString(-1427409137, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentMonth, utlMsg.GetString(-117282179, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.LastMonth, utlMsg.GetString(-1586393074, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalYear, utlMsg.GetString(-316661694, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalQ1, utlMsg.GetString(-1826410409, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalQ2, utlMsg.GetString(-1826410408, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalQ3, utlMsg.GetString(-1826410407, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalQ4, utlMsg.GetString(-1826410414, "", "", "")))

      ' The last fiscal year options are skipped only when hidden years are not shown and the
      ' current fiscal year is the first valid one; in every other combination they are added.
      If Not (Not mblnShowHiddenYear And mgrGXFiscalYears.IsCurrentFirstValid) Then
        mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.LastFiscalYear, utlMsg.GetString(-89514053, "", "", "")))
        mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.LastFiscalQ1, utlMsg.GetString(1584178748, "", "", "")))
        mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.LastFiscalQ2, utlMsg.GetString(1987463275, "", "", "")))
        mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.LastFiscalQ3, utlMsg.GetString(421379334, "", "", "")))
        mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.LastFiscalQ4, utlMsg.GetString(1180894221, "", "", "")))
      End If

      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.AllDates, utlMsg.GetString(-756701281, "", "", "")))
    Else
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.Custom, utlMsg.GetString(-1427409137, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalYear, utlMsg.GetString(-316661694, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalQ1, utlMsg.GetString(-1826410409, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalQ2, utlMsg.GetString(-1826410408, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalQ3, utlMsg.GetString(-1826410407, "", "", "")))
      mlstDateRanges.Add(New GARDENIA.AEListItemInteger(menmDateRanges.CurrentFiscalQ4, utlMsg.GetString(-1826410414, "", "", "")))
    End If

    cboDateRange.AESetup(mlstDateRanges, True)

  End Sub

  ''' <summary>
  ''' Decides whether a range can be chosen by computing its dates and checking them against the
  ''' fiscal years, without touching the pickers. It returns False when the range is absent from the
  ''' option list or a check fails; a failed check leaves mstrErrorMessage set. Custom and
  ''' CurrentFiscalYear pass with no checks.
  ''' </summary>
  Private Function CanSelectItem(ByVal enm As menmDateRanges) As Boolean
    CanSelectItem = False
    mstrErrorMessage = String.Empty
    mdteShortenedQuarterTo = Nothing

    Dim objDateList As GARDENIA.AEListItemInteger = mlstDateRanges.Find(Function(x) x.ID = enm)
    If objDateList Is Nothing Then Exit Function

    Dim datFromValues As Date
    Dim datToValues As Date
    Dim objFiscalYear As clsGXFiscalYears = Nothing

    Select Case enm
      Case menmDateRanges.CurrentMonth
        Dim datToday As Date = Date.Now
        ' For 15 March 2024, From is 1 March 2024 and To is 1 April minus a day, 31 March 2024;
        ' both ends must lie in some fiscal year, historical ones included.
        datFromValues = New Date(datToday.Year, datToday.Month, 1)
        datToValues = datFromValues.AddMonths(1).AddDays(-1)
        If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(datFromValues, True) Then
          mstrErrorMessage = glbError.ErrorMessage
          Exit Function
        End If
        If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(datToValues, True) Then
          mstrErrorMessage = glbError.ErrorMessage
          Exit Function
        End If
      Case menmDateRanges.LastMonth
        Dim datToday As Date = Date.Now
        Dim datCurrentMonth As Date = New Date(datToday.Year, datToday.Month, 1)
        ' For 15 March 2024, the current month starts 1 March, so From is 1 February and To is 29
        ' February 2024.
        datFromValues = datCurrentMonth.AddMonths(-1)
        datToValues = datFromValues.AddMonths(1).AddDays(-1)
        If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(datFromValues, True) Then
          mstrErrorMessage = glbError.ErrorMessage
          Exit Function
        End If
        If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(datToValues, True) Then
          mstrErrorMessage = glbError.ErrorMessage
          Exit Function
        End If
      Case menmDateRanges.CurrentFiscalQ1, menmDateRanges.CurrentFiscalQ2, menmDateRanges.CurrentFiscalQ3, menmDateRanges.CurrentFiscalQ4
        objFiscalYear = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear

        Select Case enm
          Case menmDateRanges.CurrentFiscalQ1
            ' Quarters are counted in whole months from the fiscal year start: with a start of 1
            ' July 2023, Q2 runs from 1 October to 31 December 2023. Q4 ends on the recorded year
            ' end rather than a computed date.
            datFromValues = objFiscalYear.FiscalYearBegin
            datToValues = datFromValues.AddMonths(3).AddDays(-1)
          Case menmDateRanges.CurrentFiscalQ2
            datFromValues = objFiscalYear.FiscalYearBegin.AddMonths(3)
            datToValues = datFromValues.AddMonths(3).AddDays(-1)
          Case menmDateRanges.CurrentFiscalQ3
            datFromValues = objFiscalYear.FiscalYearBegin.AddMonths(6)
            datToValues = datFromValues.AddMonths(3).AddDays(-1)
          Case menmDateRanges.CurrentFiscalQ4
            datFromValues = objFiscalYear.FiscalYearBegin.AddMonths(9)
            datToValues = objFiscalYear.FiscalYearEnd
        End Select
      Case menmDateRanges.LastFiscalYear, _
           menmDateRanges.LastFiscalQ1, menmDateRanges.LastFiscalQ2, menmDateRanges.LastFiscalQ3, menmDateRanges.LastFiscalQ4

        ' If there is no fiscal year before the current one, the choice is refused with a message.
        objFiscalYear = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear)
        If objFiscalYear Is Nothing Then
          mstrErrorMessage = utlMsg.GetString(-307026541, "", "", "")
          Exit Function
        End If

        Select Case enm
          Case menmDateRanges.LastFiscalYear
            datFromValues = objFiscalYear.FiscalYearBegin
            datToValues = objFiscalYear.FiscalYearEnd
          Case menmDateRanges.LastFiscalQ1
            datFromValues = objFiscalYear.FiscalYearBegin
            datToValues = datFromValues.AddMonths(3).AddDays(-1)
          Case menmDateRanges.LastFiscalQ2
            datFromValues = objFiscalYear.FiscalYearBegin.AddMonths(3)
            datToValues = datFromValues.AddMonths(3).AddDays(-1)
          Case menmDateRanges.LastFiscalQ3
            datFromValues = objFiscalYear.FiscalYearBegin.AddMonths(6)
            datToValues = datFromValues.AddMonths(3).AddDays(-1)
          Case menmDateRanges.LastFiscalQ4
            datFromValues = objFiscalYear.FiscalYearBegin.AddMonths(9)
            datToValues = objFiscalYear.FiscalYearEnd
        End Select
      Case menmDateRanges.AsAt, menmDateRanges.AllDates
        ' Both ranges span from the earliest fiscal year start to the latest year end; no
        ' containment check applies because objFiscalYear stays Nothing.
        datFromValues = mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin
        datToValues = mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd
    End Select

    'If performing a quarterly selection on the last fiscal year, then need to check 
    'that the quarter in the last fiscal year is within the current fiscal year. It
    'can't span both financial years (fairly obviously)
    If objFiscalYear IsNot Nothing Then
      ' Only quarter and last-year ranges set objFiscalYear. A start outside the year refuses the
      ' choice. An end outside it is accepted but clipped to the year end: in a short year from 1
      ' July to 15 November 2023, Q2 would end 15 November instead of 31 December.
      If Not objFiscalYear.ContainsDate(datFromValues) Then
        mstrErrorMessage = utlMsg.GetString(873074025, "", "", "")
        Exit Function
      End If
      If Not objFiscalYear.ContainsDate(datToValues) Then
        'Will need to manage this later, having a quarter of a different size. Better than stopping
        'completely though.
        mdteShortenedQuarterTo = objFiscalYear.FiscalYearEnd
      End If
    End If

    Return True
  End Function

  Private Sub SetControls()
    If mblnRestrictToCurrentFiscal Then
      ' The pickers' allowed ranges follow the restriction flag.
      dtpFrom.AESetup(mgrGXFiscalYears.GetRangeCurrentFiscal)
      dtpTo.AESetup(mgrGXFiscalYears.GetRangeCurrentFiscal)
    Else
      dtpFrom.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
      dtpTo.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
    End If
    ' Current fiscal year is the default selection after setup; SetDatePickers is then called
    ' directly to fill its dates.
    cboDateRange.AEValue = CInt(menmDateRanges.CurrentFiscalYear)

    SetDatePickers()
  End Sub

  ''' <summary>
  ''' Writes the pickers for the selected range and switches each one between editable picker and
  ''' read-only label. As at leaves only To editable, Custom leaves both, and every other range
  ''' leaves neither. Quarter ranges use mdteShortenedQuarterTo from the last CanSelectItem call, so
  ''' that check must run before this for the dates to be right.
  ''' </summary>
  Private Sub SetDatePickers()
    Dim menmSelectedDateRange As menmDateRanges = CType(cboDateRange.AEValue, menmDateRanges)
    Select Case menmSelectedDateRange
      Case menmDateRanges.AsAt
        SetFromDateEnabled(False)
        SetToDateEnabled(True)
        Dim objCurrentFiscal As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
        dtpFrom.AEValue = mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin
        dtpTo.AEValue = objCurrentFiscal.FiscalYearEnd
        objCurrentFiscal = Nothing
      Case menmDateRanges.Custom
        SetFromDateEnabled(True)
        SetToDateEnabled(True)
        Dim objCurrentFiscal As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
        ' Choosing Custom resets both pickers to the current fiscal year as a starting point.
        dtpFrom.AEValue = objCurrentFiscal.FiscalYearBegin
        dtpTo.AEValue = objCurrentFiscal.FiscalYearEnd
        objCurrentFiscal = Nothing

      Case Else
        'All other values are read only
        SetFromDateEnabled(False)
        SetToDateEnabled(False)

        Select Case menmSelectedDateRange

          Case menmDateRanges.CurrentMonth
            Dim datToday As Date = Date.Now
            dtpFrom.AEValue = New Date(datToday.Year, datToday.Month, 1)
            dtpTo.AEValue = dtpFrom.AEValue.AddMonths(1).AddDays(-1)

          Case menmDateRanges.LastMonth
            Dim datToday As Date = Date.Now
            dtpFrom.AEValue = New Date(datToday.Year, datToday.Month, 1).AddMonths(-1)
            dtpTo.AEValue = dtpFrom.AEValue.AddMonths(1).AddDays(-1)

          Case menmDateRanges.AllDates
            ' When hidden years are not shown, All dates starts at the first valid fiscal year
            ' instead of the earliest one.
            If mblnShowHiddenYear Then
              dtpFrom.AEValue = mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin
              dtpTo.AEValue = mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd
            Else
              dtpFrom.AEValue = mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin
              dtpTo.AEValue = mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd
            End If

          Case menmDateRanges.CurrentFiscalYear
            Dim objCurrentFiscal As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
            dtpFrom.AEValue = objCurrentFiscal.FiscalYearBegin
            dtpTo.AEValue = objCurrentFiscal.FiscalYearEnd
            objCurrentFiscal = Nothing

          Case menmDateRanges.CurrentFiscalQ1
            Dim objCurrentFiscal As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
            dtpFrom.AEValue = objCurrentFiscal.FiscalYearBegin
            If mdteShortenedQuarterTo.HasValue Then
              dtpTo.AEValue = mdteShortenedQuarterTo.Value
            Else
              dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
            End If
            objCurrentFiscal = Nothing

          Case menmDateRanges.CurrentFiscalQ2
            Dim objCurrentFiscal As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
            dtpFrom.AEValue = objCurrentFiscal.FiscalYearBegin.AddMonths(3)
            If mdteShortenedQuarterTo.HasValue Then
              dtpTo.AEValue = mdteShortenedQuarterTo.Value
            Else
              dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
            End If
            objCurrentFiscal = Nothing

          Case menmDateRanges.CurrentFiscalQ3
            Dim objCurrentFiscal As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
            dtpFrom.AEValue = objCurrentFiscal.FiscalYearBegin.AddMonths(6)
            If mdteShortenedQuarterTo.HasValue Then
              dtpTo.AEValue = mdteShortenedQuarterTo.Value
            Else
              dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
            End If
            objCurrentFiscal = Nothing

          Case menmDateRanges.CurrentFiscalQ4
            Dim objCurrentFiscal As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
            dtpFrom.AEValue = objCurrentFiscal.FiscalYearBegin.AddMonths(9)
            If mdteShortenedQuarterTo.HasValue Then
              dtpTo.AEValue = mdteShortenedQuarterTo.Value
            Else
              dtpTo.AEValue = objCurrentFiscal.FiscalYearEnd
            End If
            objCurrentFiscal = Nothing


          Case menmDateRanges.LastFiscalYear, _
               menmDateRanges.LastFiscalQ1, menmDateRanges.LastFiscalQ2, menmDateRanges.LastFiscalQ3, menmDateRanges.LastFiscalQ4
            Dim objLastFiscal As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear)
            ' If there is no previous fiscal year, the pickers keep their current dates.
            If objLastFiscal IsNot Nothing Then
              Select Case menmSelectedDateRange
                Case menmDateRanges.LastFiscalYear
                  With objLastFiscal
                    dtpFrom.AEValue = .FiscalYearBegin
                    dtpTo.AEValue = .FiscalYearEnd
                  End With
                Case menmDateRanges.LastFiscalQ1
                  With objLastFiscal
                    dtpFrom.AEValue = .FiscalYearBegin
                    If mdteShortenedQuarterTo.HasValue Then
                      dtpTo.AEValue = mdteShortenedQuarterTo.Value
                    Else
                      dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
                    End If
                  End With
                Case menmDateRanges.LastFiscalQ2
                  With objLastFiscal
                    dtpFrom.AEValue = .FiscalYearBegin.AddMonths(3)
                    If mdteShortenedQuarterTo.HasValue Then
                      dtpTo.AEValue = mdteShortenedQuarterTo.Value
                    Else
                      dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
                    End If
                  End With
                Case menmDateRanges.LastFiscalQ3
                  With objLastFiscal
                    dtpFrom.AEValue = .FiscalYearBegin.AddMonths(6)
                    If mdteShortenedQuarterTo.HasValue Then
                      dtpTo.AEValue = mdteShortenedQuarterTo.Value
                    Else
                      dtpTo.AEValue = dtpFrom.AEValue.AddMonths(3).AddDays(-1)
                    End If
                  End With
                Case menmDateRanges.LastFiscalQ4
                  With objLastFiscal
                    dtpFrom.AEValue = .FiscalYearBegin.AddMonths(9)
                    If mdteShortenedQuarterTo.HasValue Then
                      dtpTo.AEValue = mdteShortenedQuarterTo.Value
                    Else
                      dtpTo.AEValue = .FiscalYearEnd
                    End If
                  End With
              End Select
            End If

          Case Else
            ' Any range not handled above trips an assertion in debug builds and leaves the
            ' pickers unchanged.
            Debug.Assert(False)

        End Select

    End Select
  End Sub

#End Region

#Region "Event handlers"
  ''' <summary>
  ''' Applies the same picker and label rule as SetDatePickers. Disabling the control hides both
  ''' pickers behind their labels, and re-enabling shows only the pickers the selected range allows.
  ''' </summary>
  Protected Overrides Sub OnEnabledChanged(e As EventArgs)
    MyBase.OnEnabledChanged(e)
    Dim menmSelectedDateRange As menmDateRanges = CType(cboDateRange.AEValue, menmDateRanges)
    cboDateRange.Enabled = MyBase.Enabled
    SetFromDateEnabled(MyBase.Enabled And menmSelectedDateRange = menmDateRanges.Custom)
    SetToDateEnabled(MyBase.Enabled And (menmSelectedDateRange = menmDateRanges.Custom Or menmSelectedDateRange = menmDateRanges.AsAt))
  End Sub

  ''' <summary>
  ''' Runs before the combo accepts a new value. Cancelling keeps the previous selection, so a
  ''' refused range is never committed through this path. With no database connection the change
  ''' goes through unchecked.
  ''' </summary>
  Private Sub cboDateRange_EditValueChanging(sender As Object, e As ChangingEventArgs) Handles cboDateRange.EditValueChanging
    If Not utlGXDatabase.IsConnected Then
      Exit Sub
    End If
    Dim blnCanSelectItem As Boolean
    blnCanSelectItem = CanSelectItem(DirectCast(e.NewValue, menmDateRanges))
    If Not blnCanSelectItem Then
      ' A refusal with no message, such as a range missing from the list, cancels silently.
      If mstrErrorMessage.Length > 0 Then
        utlMsg.ShowMessage(mstrErrorMessage, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.Warning, "", "", "", mgrGXStatic.genmCeresLinks.None)
      End If
      e.Cancel = True
    End If
  End Sub

  Private Sub cboDateRange_AEModified(sender As Object, e As EventArgs) Handles cboDateRange.AEModified
    SetDatePickers()
  End Sub

  ''' <summary>
  ''' Both pickers share this handler; dtpFrom and dtpTo also have handlers below that copy their
  ''' text to the labels.
  ''' </summary>
  Private Sub dtpFrom_To_ValueChanged(sender As Object, e As EventArgs) Handles dtpFrom.AEModified, dtpTo.AEModified
    RaiseEvent agxDatesChanged(sender, e)
  End Sub

  ''' <summary>
  ''' Validates through CanSelectItem before assigning the combo, so the shortened quarter end and
  ''' error message reflect this range. It returns False, without showing a message, when the range
  ''' is refused.
  ''' </summary>
  Friend Function agxTrySet(ByVal enmValue As menmDateRanges) As Boolean
    If Not CanSelectItem(enmValue) Then
      Return False
    End If
    cboDateRange.AEValue = enmValue
    Return True
  End Function

  ''' <summary>
  ''' Locks the combo on As at only if that range can be selected, which needs agxIncludeAsAt set
  ''' before setup; otherwise the combo stays enabled. Passing False only re-enables the combo and
  ''' keeps the current range.
  ''' </summary>
  Friend Sub agxAsAtOnly(ByVal blnTrue As Boolean)
    If blnTrue Then
      If agxTrySet(menmDateRanges.AsAt) Then cboDateRange.Enabled = False
    Else
      cboDateRange.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' Enabled here means the picker is shown and its label hidden; disabled shows the label in its
  ''' place, which holds the picker's text.
  ''' </summary>
  Private Sub SetFromDateEnabled(ByVal blnEnabled As Boolean)
    dtpFrom.Visible = blnEnabled
    lblFromDate.Visible = Not blnEnabled
  End Sub

  Private Sub SetToDateEnabled(ByVal blnEnabled As Boolean)
    dtpTo.Visible = blnEnabled
    lblToDate.Visible = Not blnEnabled
  End Sub

  ''' <summary>
  ''' Keeps the label in step with the picker, so the read-only view shows the same date.
  ''' </summary>
  Private Sub dtpFrom_AEModified(sender As Object, e As EventArgs) Handles dtpFrom.AEModified
    lblFromDate.Text = dtpFrom.Text
  End Sub

  Private Sub dtpTo__AEModified(sender As Object, e As EventArgs) Handles dtpTo.AEModified
    lblToDate.Text = dtpTo.Text
  End Sub

#End Region

End Class
