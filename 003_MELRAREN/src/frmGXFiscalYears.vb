''' <summary>
''' Lists the business's fiscal years and lets the user pick the current year, add a new year after
''' the latest one, or move the latest year's end date earlier. On load, the current year is first
''' moved off the earliest fiscal year. Then the grid, combo and date box are filled from a cloned
''' copy of the business settings and the fiscal year list. Both button handlers read the top grid
''' row's begin and end dates, so the grid must stay unsorted with the latest year first. After a
''' successful change they call ReloadScreen. ReloadScreen sets mblnLoading so the combo's modified
''' event does not write settings back while the controls refill.
''' </summary>
Friend Class frmGXFiscalYears

#Region "PrivateEnumerations"
    ''' <summary>
    ''' Each value is used both as an index into the split column caption string and as the grid
    ''' column number, so the order must match both.
    ''' </summary>
    Private Enum menmFiscalYearsCols
        FiscalYearID
        FiscalYearBegin
        FiscalYearEnd
    End Enum
#End Region

#Region "PrivateVariables"

    'business logic
    Private mobjBusinessInfo As clsGXBusinessInformation
    ''' <summary>
    ''' Fiscal years as returned by mgrGXBusinessInformation, without the final entry. Item 0 is
    ''' read as the latest year when filling the year-end date box.
    ''' </summary>
    Private mlstFiscalYears As List(Of clsGXFiscalYears)

    'tracking variable to keep us from executing combo box events
    '   when we aren's supposted to
    Private mblnLoading As Boolean = True

#End Region

#Region "Form Init"

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'window settings
        AESetupBase(Me)

        ' Runs before GetData, so the clone taken there already carries any current-year change
        ' made here.
        MakeSureNotFirstFiscal()

        ' load data
        SetGuiStrings()
        GetData()
        SetControls()
        LoadCombos()
        FormatGrids()
        MapToForm()
        ' Runs after MapToForm so values are loaded before the controls are locked.
        EnableYearEnd()

        AESetupResize()

        'finished loading screen
        mblnLoading = False

    End Sub

    ''' <summary>
    ''' If the current fiscal year is the earliest one, it is moved to the year after it and saved,
    ''' using a clone so the shared settings change only through UpdateBusinessInformation.
    ''' </summary>
    Private Sub MakeSureNotFirstFiscal()

        Dim objBusinessInfo As clsGXBusinessInformation

        objBusinessInfo = mgrGXBusinessInformation.Settings.Clone

        If objBusinessInfo.CurrentFiscalYearID = mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearID Then
            objBusinessInfo.CurrentFiscalYearID = mgrGXFiscalYears.GetNextFiscalYear(mgrGXFiscalYears.GetLeastRecentFiscalYear()).FiscalYearID
            mgrGXBusinessInformation.UpdateBusinessInformation(objBusinessInfo, False)
        End If

    End Sub

    ''' <summary>
    ''' In Accountant mode every editing control is disabled. When the dividing date is set, the
    ''' current-year combo stays usable but creating or shortening years is not. When it is not set,
    ''' nothing is disabled.
    ''' </summary>
    Private Sub EnableYearEnd()

        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            Case mgrGXStatic.genmApplicationMode.Accountant
                Me.btnApplyEdit.Enabled = False
                Me.btnCreateNewYear.Enabled = False
                Me.txtFiscalYearEnd.Enabled = False
                Me.cboCurrentFiscalYear.Enabled = False
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                Me.btnApplyEdit.Enabled = False
                Me.btnCreateNewYear.Enabled = False
                Me.txtFiscalYearEnd.Enabled = False
        End Select


    End Sub

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(-850925343, "", "", "")                                         '"Fiscal Years"
        Me.btnApplyEdit.Text = utlMsg.GetString(-772239507, "", "", "")
        Me.btnClose.Text = utlMsg.GetString(-78056245, "", "", "") '"&Close"
        Me.btnCreateNewYear.Text = utlMsg.GetString(94376248, "", "", "") '"&Create Fiscal year"
        Me.grpCreateNewYear.agxText = utlMsg.GetString(988237519, "", "", "") '"Create New Fiscal Year"
        Me.grpCurrentFiscalYear.agxText = utlMsg.GetString(-1844868344, "", "", "") '"Current Fiscal Year"
        Me.grpEditYearEnd.agxText = utlMsg.GetString(981998960, "", "", "") '"Shorten Fiscal Year"
        Me.lblCreateNewYear.agxText = utlMsg.GetString(300590602, "", "", "")
        Me.lblCurrentFiscalYear.agxText = utlMsg.GetString(776494039, "", "", "") '"Setting the current fiscal year helps the 
        ' application set defaults for reporting and 
        ' other things. "
        Me.lblCurrentFiscalYearLabel.agxText = utlMsg.GetString(385815709, "", "", "") '"Current fiscal year:"
        Me.lblEditYearEnd.agxText = utlMsg.GetString(1167533623, "", "", "")
        Me.lblFiscalYearEnd.agxText = utlMsg.GetString(-1090035043, "", "", "") '"New year-end date:"
        Me.lblFiscalYearsHeader.agxText = utlMsg.GetString(188074996, "", "", "") '"FiscalYears"
    End Sub

    Private Sub GetData()
        ' get our logic objects
        mobjBusinessInfo = mgrGXBusinessInformation.Settings.Clone
        mlstFiscalYears = mgrGXBusinessInformation.GetFiscalYears
        ' Drops the last item of the returned list. An empty list would make the index -1 here.
        mlstFiscalYears.RemoveAt(mlstFiscalYears.Count - 1)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SetControls()
        ' Limits the year-end date box to the range given for the most recent fiscal year.
        Me.txtFiscalYearEnd.AESetup(mgrGXFiscalYears.GetRangeMostRecentFiscal)
        Me.lblFiscalYearsHeader.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub ReloadScreen()
        mblnLoading = True

        LoadCombos()
        GetData()
        SetControls()
        MapToForm()

        mblnLoading = False
    End Sub

    Private Sub LoadCombos()
        Me.cboCurrentFiscalYear.AESetup()
    End Sub

    ''' <summary>
    ''' Captions come from one comma-separated message string, indexed by menmFiscalYearsCols.
    ''' Sorting is turned off so the top data row stays the one the buttons read.
    ''' </summary>
    Private Sub FormatGrids()

        ' setup column names
        Dim strColumns() As String = Split(utlMsg.GetString(-1784308775, "", "", ""), ",", -1, CompareMethod.Binary)

        With Me.flxFiscalYears
            .agxInitializeGrid()
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strColumns(CInt(menmFiscalYearsCols.FiscalYearID)), 70, False)
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, strColumns(CInt(menmFiscalYearsCols.FiscalYearBegin)), 130, True)
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, strColumns(CInt(menmFiscalYearsCols.FiscalYearEnd)), 130, True)
            .agxExtendLastCol = True
            .agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        End With

    End Sub
#End Region

#Region "Init Screen Data"

    Private Sub MapToForm()
        Me.cboCurrentFiscalYear.AEValue = mgrGXBusinessInformation.Settings.CurrentFiscalYearID
        ' Shows the first list entry's end date as the starting value for the shorten-year edit.
        Me.txtFiscalYearEnd.AEValue = mlstFiscalYears(0).FiscalYearEnd
        MapToFiscalYearsGrid()
    End Sub

    Private Sub MapToFiscalYearsGrid()

        With Me.flxFiscalYears
            .agxRedrawOff()
            ' Row indexes start at 1 below, so data rows run from 1 to Count.
            .agxSetRowCount(Me.mlstFiscalYears.Count)
            Dim intRowCount As Integer = 1
            For Each objFiscalYear As clsGXFiscalYears In Me.mlstFiscalYears
                Me.MapToContentGrid(intRowCount, objFiscalYear)
                intRowCount += 1
            Next
            .agxRedrawOn()
        End With

    End Sub

    Private Sub MapToContentGrid(ByVal intRow As Integer, ByRef obj As clsGXFiscalYears)
        With Me.flxFiscalYears
            .Item(intRow, CInt(menmFiscalYearsCols.FiscalYearID)) = obj.FiscalYearID
            .Item(intRow, CInt(menmFiscalYearsCols.FiscalYearBegin)) = obj.FiscalYearBegin
            .Item(intRow, CInt(menmFiscalYearsCols.FiscalYearEnd)) = obj.FiscalYearEnd
        End With
    End Sub

#End Region

#Region "Change Current Fiscal Year"
    Private Sub cboCurrentFiscalYear_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCurrentFiscalYear.AEModified
        Dim strCurrentFiscalYear As String

        ' Ignores the change events that fire while controls are being filled.
        If mblnLoading Then Exit Sub

        strCurrentFiscalYear = Me.cboCurrentFiscalYear.AEValue
        ' Skips saving when the selection equals the stored ID, for example when the same year is
        ' picked again.
        If strCurrentFiscalYear = Me.mobjBusinessInfo.CurrentFiscalYearID Then Exit Sub

        Me.mobjBusinessInfo.CurrentFiscalYearID = strCurrentFiscalYear

        'Update business information and error trap
        If Not mgrGXBusinessInformation.UpdateBusinessInformation(Me.mobjBusinessInfo, False) Then
            glbError.ShowError()
            Exit Sub
        End If

        'get fresh data
        Me.mobjBusinessInfo = mgrGXBusinessInformation.Settings.Clone

        'Notify users if first year is made year one.
        If strCurrentFiscalYear = mgrGXFiscalYears.GetLeastRecentFiscalYear().FiscalYearID Then
            utlMsg.ShowInformation(-321545521, "", "")
        End If

    End Sub
#End Region

#Region "FiscalYears"

    Private Sub btnCreateNewYear_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateNewYear.Click

        Dim blnFiscalYearInserted As Boolean

        'error trapping
        If mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated Then
            utlMsg.ShowErrorMessage(1259667600, "", "")
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iActivate)
            Exit Sub
        End If

        'declarations
        Dim dtmCurrentYearEnd As Date
        Dim dtmNewYearEnd As Date
        Dim dtmInterimEnd As Date
        ' The top grid row holds the latest fiscal year, and the new year follows straight after
        ' its end date.
        dtmCurrentYearEnd = CDate(Me.flxFiscalYears(Me.flxFiscalYears.agxFirstRow, CInt(menmFiscalYearsCols.FiscalYearEnd)))

        ' The new year begins one day after the current year's end. IncrementFiscalEndDate gives
        ' the date passed as its end.
        dtmNewYearEnd = DateAdd(DateInterval.Day, 1, dtmCurrentYearEnd)
        dtmInterimEnd = mgrGXFiscalYears.IncrementFiscalEndDate(dtmCurrentYearEnd)

        '1.  Ask user first
        If utlMsg.ShowConfirmation(-1335505457, dtmNewYearEnd.ToString("d"), dtmInterimEnd.ToString("d"), "") <> DialogResult.Yes Then Exit Sub


        'if not, make sure that we are eligible to remove
        If Not mgrGXFiscalYears.CheckforOutstandingRemittances(dtmCurrentYearEnd, -959001932, 751804217, -96216898) Then
            Exit Sub
        End If

        'insert new fiscal year
        blnFiscalYearInserted = mgrGXFiscalYears.InsertNewFiscalYear(dtmNewYearEnd, dtmInterimEnd)

        'error trapping
        If Not blnFiscalYearInserted Then
            glbError.ShowError()
            Exit Sub
        ElseIf Not mgrGXPreferences.AllFeaturesShown Then
            mgrGXTip.Show(utlMsgBase.Tips.TipEnableOptionalFeatures, False)
        End If

        ' Runs only on success so the grid and combos show the inserted year.
        ReloadScreen()

    End Sub

    Private Sub btnApplyEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApplyEdit.Click

        'error trapping
        If mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated Then
            utlMsg.ShowErrorMessage(1259667600, "", "")
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iActivate)
            Exit Sub
        End If

        Dim dtmStart As Date
        Dim dtmEnd As Date

        ' The earliest allowed new end is one day after the latest year's begin date.
        dtmStart = DateAdd(DateInterval.Day, 1, CDate(Me.flxFiscalYears(Me.flxFiscalYears.agxFirstRow, CInt(menmFiscalYearsCols.FiscalYearBegin))))
        dtmEnd = CDate(Me.flxFiscalYears(Me.flxFiscalYears.agxFirstRow, CInt(menmFiscalYearsCols.FiscalYearEnd)))

        'validate date
        If Me.txtFiscalYearEnd.AEValue < dtmStart Or
            Me.txtFiscalYearEnd.AEValue >= dtmEnd Then

            utlMsg.ShowErrorMessage(1368805433, dtmStart.ToString("d"), DateAdd(DateInterval.Day, -1, dtmEnd).ToString("d"))

            'return to original value in grid.
            Me.txtFiscalYearEnd.AEValue = dtmEnd
            Exit Sub

        End If


        If utlMsg.ShowConfirmation(616095278, Me.txtFiscalYearEnd.AEValue.ToString("d"), "", "") <> DialogResult.Yes Then Exit Sub

        'error trapping
        If Not mgrGXFiscalYears.UpdateLatestFiscalYear(Me.txtFiscalYearEnd.AEValue) Then
            glbError.ShowError()
            Exit Sub
        End If

        ReloadScreen()
    End Sub
#End Region

End Class
