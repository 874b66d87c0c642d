' Lists the harvest, sale and adjustment records of a chosen FMPro database in a grid and turns
' each one into a transaction, remembering what was imported. Choosing a file runs SetFile, then
' GetData, which loads every list and dictionary for the whole fiscal-year span and calls
' FillGrid. FillGrid filters that cached data by the date boxes and check boxes without reopening
' the file. Clicking a row's link runs LaunchTransaction, which dispatches on the row's table
' letter to a per-type launcher; that launcher then calls GetAmount and Save. Save writes the
' import record and the account choice, then reloads both dictionaries, so the next FillGrid knows
' about the new import.
Imports C1.Win.C1FlexGrid
Imports GARDENIA
Imports TorvaVex

Partial Class frmFMPro

#Region "Variables and Constants"

    ''' <summary>
    ''' Column indexes of agxFlxMain; the order must match the agxAddCol calls in FormatHarvestGrid,
    ''' because SetData and GetData address columns by these values.
    ''' </summary>
    Public Enum meCols
        iNo
        iSelected
        iTableId
        iDateSort
        iDate
        iRecordType
        iCrop
        iAmount
        iLink
        iTransactionId
        ''' <summary>
        ''' Not a real column; its value equals the number of columns above it.
        ''' </summary>
        iColCount
    End Enum

    Private Enum menmCardCols
        intName
        intAddress
    End Enum

    ''' <summary>
    ''' Set to True once SetControls has configured the date boxes and file picker.
    ''' </summary>
    Private mblnControlsSet As Boolean
    ''' <summary>
    ''' True until frm_Load finishes; GetData passes it to OpenConnection and uses it to skip error
    ''' colouring, and chkShowAll_AEModified uses it to skip refills while defaults are set.
    ''' </summary>
    Private mblnLoading As Boolean = True
    ''' <summary>
    ''' True only after GetData succeeded for the current file; Enable and frm_Closing depend on it.
    ''' </summary>
    Private mblnDataFound As Boolean = False
    Private mlstHarvests As List(Of clsFMProHarvests)
    Private mlstSales As List(Of clsFMProSales)
    Private mlstAdjustments As List(Of clsFMProAdjustments)
    Private mdicCrops As Dictionary(Of String, clsFMProCrops)
    Private mdicUnits As Dictionary(Of String, clsFMProUnits)
    Private mobjPrefences As clsFMProPreferences
    ''' <summary>
    ''' Records already imported, keyed by each record's LogKey for the current database id;
    ''' FillGrid uses it to split new rows from imported ones.
    ''' </summary>
    Private mdicRecorded As Dictionary(Of String, clsGXFMPROImportRecords)
    ''' <summary>
    ''' Remembered account per crop and record type, keyed as "databaseId,cropId,letter" with H, A
    ''' or S as the letter.
    ''' </summary>
    Private mdicCropAccounts As Dictionary(Of String, clsGXFMPROImportAccountSettings)
    ''' <summary>
    ''' Id of the open FMPro database; an empty value means nothing usable is loaded, and FillGrid
    ''' then shows no rows.
    ''' </summary>
    Private mstrDatabaseId As String

    ''' <summary>
    ''' Last sort column and direction, reapplied after every refill so a refresh keeps the user's
    ''' ordering; the grid starts sorted by the yyyyMMdd date text, ascending.
    ''' </summary>
    Private mintLastSort As Integer = meCols.iDateSort
    Private mintLastSortDirection As SortFlags = SortFlags.Ascending

    Private cpntPanels As New Point(195, 0)

    Private cfntLargeBold As New System.Drawing.Font("Arial", 10, FontStyle.Bold)
    Private cfntRegularBold As New System.Drawing.Font("Arial", 9, FontStyle.Bold)
    Private cfntLargeRegular As New System.Drawing.Font("Arial", 10, FontStyle.Regular)
    Private cfntRegularRegular As New System.Drawing.Font("Arial", 9, FontStyle.Regular)
    Private ccolNormal As New System.Drawing.Color
    Private ccolError As New System.Drawing.Color

#End Region

#Region "Form Events"

    ''' <summary>
    ''' The order matters: the grid columns and styles must exist before SetDefaults restores a
    ''' file, because loading a file fills the grid. mblnLoading is cleared only at the end, so
    ''' events raised during setup are treated as load-time.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Set the Base Setup
        AESetupBase(Me)

        'setup grid
        FormatHarvestGrid()

        'Set Gui objects
        SetGuiStrings()

        'Set-up controls
        SetControls()

        'Set defaults
        SetDefaults()

        'set up form functionality
        Enable()

        'set up controls for resize
        AESetupResize()

        'Enable form functionality
        mblnLoading = False

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Stores the file path for the next session only when the file actually loaded, so a bad path
    ''' is not remembered.
    ''' </summary>
    Private Sub frm_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If filImport.Text <> String.Empty And mblnDataFound Then
            prxFinance.FMPro = filImport.Text
        End If
    End Sub

    ''' <summary>
    ''' Fixes the colours used to mark the file box, applies the fonts, bounds both date boxes to
    ''' the span of all fiscal years, and configures the file picker to start in My Documents.
    ''' </summary>
    Private Sub SetControls()

        ' Set global colors
        ccolNormal = System.Drawing.SystemColors.Control
        ccolError = Color.LightCoral

        ' Tab 1
        lblFMProFile.Font = cfntRegularBold
        lblTransactionType.Font = cfntRegularBold
        lblDateFilter.Font = cfntRegularBold
        chkHarvests.Font = cfntRegularRegular
        chkSales.Font = cfntRegularRegular
        chkAdjustments.Font = cfntRegularRegular
        filImport.Font = cfntRegularRegular

        ' Use change year logic to define start and end dates
        Dim lobjDates As GARDENIA.AEDateRange
        ' The start box begins at the earliest fiscal date and the end box at the latest, so by
        ' default nothing loaded is filtered out by date.
        lobjDates = mgrGXFiscalYears.GetRangeAllFiscal()

        txtStartDate.AESetup(lobjDates, lobjDates.StartDate)
        txtEndDate.AESetup(lobjDates, lobjDates.EndDate)

        'file picker
        filImport.AESetup(utlMsg.GetString(-2034799214, "", "", ""), utlMsg.GetString(-942324746, "", "", ""), utlLocal.GetMyDocuments(), False)

        mblnControlsSet = True

    End Sub

    ''' <summary>
    ''' All three record types start checked and Show All starts off, so only records not yet
    ''' imported are listed.
    ''' </summary>
    Private Sub SetDefaults()

        chkHarvests.Checked = True
        chkSales.Checked = True
        chkAdjustments.Checked = True
        chkShowAll.Checked = False

        ' Persist if a file was used previously
        filImport.AEValue = prxFinance.FMPro

    End Sub

    ''' <summary>
    ''' Opens the FMPro file, rejects versions older than 2009-01, and loads the three record lists
    ''' for the full fiscal span. It also loads the crop, unit and preference data, then this
    ''' database's import records and account settings, and fills the grid. Returns False and
    ''' empties the grid on any failure. The connection is closed in Finally on every path,
    ''' including the early version return.
    ''' </summary>
    Private Function GetData() As Boolean

        Try
            'Open the connection
            mgrFMPro.OpenConnection(filImport.Text, mblnLoading)

            'start date
            Dim ldtStart As Date = mgrGXFiscalYears.GetLeastRecentFiscalYear().FiscalYearBegin

            'end date
            Dim ldtEnd As Date = mgrGXFiscalYears.GetMostRecentFiscalYear().FiscalYearEnd
            ' Moves the end from midnight of the last fiscal day to one second before the next
            ' midnight, so records dated during that last day are still fetched.
            ldtEnd = ldtEnd.AddDays(1)
            ldtEnd = ldtEnd.AddSeconds(-1)

            'Get DatabaseId
            mstrDatabaseId = mgrFMPro.GetDatabaseId()

            ' The version is compared as a number, e.g. 200812 is rejected and 200901 passes.
            ' Clearing the database id makes later FillGrid calls show nothing.
            If mgrFMPro.GetVersion() < 200901 Then
                utlMsg.ShowErrorMessage(-1220478774, "2009-01", "")
                mstrDatabaseId = String.Empty
                filImport.BackColor = ccolError
                agxFlxMain.agxSetRowCount(0)
                Return False
            End If

            'Get the Adjustments
            mlstAdjustments = mgrFMPro.GetAdjustmentsList(ldtStart, ldtEnd)

            'Get the Harvests
            mlstHarvests = mgrFMPro.GetHarvestsList(ldtStart, ldtEnd)

            'Get the Sales
            mlstSales = mgrFMPro.GetSalesList(ldtStart, ldtEnd)

            'Get the Crops
            mdicCrops = mgrFMPro.GetCropsDictionary()

            'Get the Units
            mdicUnits = mgrFMPro.GetUnitsDictionary()

            'Get the Preferences
            mobjPrefences = mgrFMPro.GetPreferences()

            'Get the Import Records currently in the db
            mdicRecorded = prvGXFMPROImportRecords.GetDictionary("[FMPRODatabaseID] = " & utlData.DbString(mstrDatabaseId), "")

            'Get the Account - Crop settings
            mdicCropAccounts = prvGXFMPROImportAccountSettings.GetDictionary("[FMPRODatabaseID] = " & utlData.DbString(mstrDatabaseId), "")

            'Fill the flex grid
            FillGrid()

        Catch ex As Exception
            ' A failure during form load is not coloured, so a stale remembered path doesn't greet
            ' the user with an error.
            If Not mblnLoading Then
                filImport.BackColor = ccolError
            End If
            mstrDatabaseId = String.Empty
            agxFlxMain.agxSetRowCount(0)
            Return False
        Finally
            'Close the connection
            mgrFMPro.CloseConnection()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Entry point when the file picker changes. A non-empty path is loaded through GetData, and
    ''' mblnDataFound records whether that succeeded. An empty path drops the cached lists and the
    ''' database id. Either way Enable is called afterwards to update the navigation buttons.
    ''' </summary>
    Private Sub SetFile(ByVal str As String)

        If Not str Is Nothing AndAlso str <> String.Empty Then
            filImport.Text = str
            filImport.BackColor = ccolNormal

            ' Get data will fill the grid
            If GetData() Then
                ' This persists the file in settings for the next time form is used
                mblnDataFound = True
            Else
                mblnDataFound = False
            End If

        Else
            ' Clearing the database id is what makes FillGrid show an empty grid from here on.
            mstrDatabaseId = String.Empty
            mlstAdjustments = Nothing
            mlstHarvests = Nothing
            mlstSales = Nothing
            mdicCrops = Nothing
            mdicUnits = Nothing
            mblnDataFound = False
        End If

        Enable()

    End Sub

    ''' <summary>
    ''' Date and type filters only re-filter the cached lists; the file is not read again.
    ''' </summary>
    Private Sub Dates_AEModified(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartDate.AEModified, txtEndDate.AEModified
        FillGrid()
        Enable()
    End Sub

    Private Sub chkHarvests_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHarvests.Click
        FillGrid()
        Enable()
    End Sub

    Private Sub chkSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSales.Click
        FillGrid()
        Enable()
    End Sub

    Private Sub chkAdjustments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdjustments.Click
        FillGrid()
        Enable()
    End Sub

    ''' <summary>
    ''' Skipped during load because SetDefaults changes this box before any data is in place.
    ''' </summary>
    Private Sub chkShowAll_AEModified(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAll.AEModified
        If Not mblnLoading Then
            FillGrid()
        End If
    End Sub

    Private Sub filImport_AEModified(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filImport.AEModified
        SetFile(filImport.AEValue)
    End Sub

#End Region

#Region "Enable Controls"

    ''' <summary>
    ''' Enable runs after the tab change because the button states depend on which tab is showing.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        tabMain.SelectedTab = tabGrid
        Enable()
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        tabMain.SelectedTab = tabCriteria
        Enable()
    End Sub

#End Region

#Region "FlexGrid"

    ''' <summary>
    ''' Header texts come from one comma-separated message, split in column order. Width 0 hides the
    ''' row id, table letter and transaction id columns, which only carry keys for the click
    ''' handlers. The SELECTED and UNSELECTED styles added here are required by HighlightRow.
    ''' </summary>
    Private Sub FormatHarvestGrid()

        Dim lstrHeaders As String() = Split(utlMsg.GetString(387189523, "", "", ""), ",")

        With agxFlxMain
            .agxInitializeGrid()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxAllowSorting = AllowSortingEnum.SingleColumn
            .ShowSortPosition = CType(3, ShowSortPositionEnum)
            .ExtendLastCol = True
            .agxSelectionMode = SelectionModeEnum.Row
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstrHeaders(0), 0S, True) 'Row Id
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstrHeaders(1), 20S, False) 'Selected
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstrHeaders(2), 0S, False) 'TableId
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstrHeaders(3), 80S, False) 'DateSort
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, lstrHeaders(4), 75S, True) 'Date
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstrHeaders(5), 84S, True) 'Type
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstrHeaders(6), 242S, True) 'Crop
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstrHeaders(7), 242S, True) 'Amount
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, lstrHeaders(8), 59S, True) 'Link
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstrHeaders(9), 0S, False) 'TransactionId
            .Styles.Add("SELECTED").BackColor = Color.LightBlue
            .Styles.Add("UNSELECTED").BackColor = Color.White
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the cached lists, taking one block per checked type. A record is kept
    ''' when its date falls from the start date through the whole of the end day and its amount,
    ''' rounded to three places, is non-zero. Records not yet imported get the import link text.
    ''' Imported ones are shown only with Show All, linked by audit number and highlighted. Each row
    ''' stores its table letter H, S or A and its FMPro row id for LaunchTransaction.
    ''' </summary>
    Private Sub FillGrid()

        'Clear the rows
        If mstrDatabaseId = String.Empty Then
            agxFlxMain.agxSetRowCount(0)
            Exit Sub
        End If

        'declare variables
        Dim lobjHarvest As clsFMProHarvests
        Dim lobjSale As clsFMProSales
        Dim lobjAdjustment As clsFMProAdjustments
        Dim ldtStartDate As Date
        Dim ldtEndDate As Date
        Dim lstrTransId As String
        Dim lintRow As Integer

        'initialize variables
        ldtStartDate = txtStartDate.AEValue
        ldtEndDate = txtEndDate.AEValue

        'initialize the grid
        With agxFlxMain

            'Set the row count
            .BeginUpdate()
            ' BeginUpdate defers repainting until EndUpdate, so adding and removing many rows
            ' doesn't redraw each time.
            .agxSetRowCount(0)

            If chkHarvests.Checked Then
                'Add Harvest
                For Each lobjHarvest In mlstHarvests
                    ' The upper bound is the day after the end date, exclusive, so a harvest
                    ' started at 15:00 on the end date is included. An amount of 0.0001 rounds to
                    ' zero and is skipped.
                    If ((lobjHarvest.DateStarted >= ldtStartDate) And (lobjHarvest.DateStarted < ldtEndDate.Date.AddDays(1))) And (Math.Abs(utlCmn.Round(lobjHarvest.Amount, 3)) > 0) Then
                        lintRow = .agxAddRow()
                        .SetData(lintRow, meCols.iNo, lobjHarvest.RowID)
                        .SetData(lintRow, meCols.iTableId, "H")
                        ' Dates are also stored as yyyyMMdd text, because that text sorts in date
                        ' order; the last sort defaults to this column.
                        .SetData(lintRow, meCols.iDateSort, Format(lobjHarvest.DateStarted, "yyyyMMdd"))
                        .SetData(lintRow, meCols.iDate, lobjHarvest.DateStarted)
                        .SetData(lintRow, meCols.iRecordType, utlMsg.GetString(-735447970, "", "", ""))
                        ' Indexing these dictionaries directly assumes every record's crop and
                        ' unit ids were returned by GetData.
                        .SetData(lintRow, meCols.iCrop, mdicCrops(lobjHarvest.CropID).ListLabel)
                        .SetData(lintRow, meCols.iAmount, lobjHarvest.Amount & " " & mdicUnits(lobjHarvest.AmountUnitID).Abbreviation)

                        ' The log key combines the record with the database id, so the same row id
                        ' in another FMPro database counts as not imported.
                        If Not mdicRecorded.ContainsKey(lobjHarvest.LogKey(mstrDatabaseId)) Then
                            .SetData(lintRow, meCols.iLink, utlMsg.GetString(-1937883257, "", "", ""))
                        ElseIf chkShowAll.Checked Then
                            'Get transaction TorvaVex Analyst Id
                            lstrTransId = mdicRecorded(lobjHarvest.LogKey(mstrDatabaseId)).TransactionID
                            Dim lobjTrans As clsGXTransactions = mgrGXTransactions.GetByKey(lstrTransId)
                            ' Use audit number instead of ID
                            .SetData(lintRow, meCols.iLink, "#" & lobjTrans.AuditNumber)
                            .SetData(lintRow, meCols.iTransactionId, lstrTransId)

                            'Highlight row as previously imported
                            HighlightRow(lintRow, True)
                        Else
                            ' The row was added before its import state was known, so an imported
                            ' record is dropped here when Show All is off.
                            .agxRemoveRow(lintRow)
                        End If
                    End If
                Next
            End If

            If chkSales.Checked Then
                'Add Sales
                For Each lobjSale In mlstSales
                    ' Sales are filtered by creation date and net amount, using the same inclusive
                    ' end-day rule as harvests.
                    If ((lobjSale.DateCreated >= ldtStartDate) And (lobjSale.DateCreated < ldtEndDate.Date.AddDays(1))) And (Math.Abs(utlCmn.Round(lobjSale.NetAmount, 3)) > 0) Then
                        lintRow = .agxAddRow()
                        .SetData(lintRow, meCols.iNo, lobjSale.RowID)
                        .SetData(lintRow, meCols.iTableId, "S")
                        .SetData(lintRow, meCols.iDateSort, Format(lobjSale.DateCreated, "yyyyMMdd"))
                        .SetData(lintRow, meCols.iDate, lobjSale.DateCreated)
                        .SetData(lintRow, meCols.iRecordType, utlMsg.GetString(-1338371182, "", "", ""))
                        .SetData(lintRow, meCols.iCrop, mdicCrops(lobjSale.CropID).ListLabel)
                        ' The cell shows the net amount, the unit abbreviation and the initial
                        ' price in the current culture's currency format.
                        .SetData(lintRow, meCols.iAmount, lobjSale.NetAmount & " " & mdicUnits(lobjSale.AmountUnitID).Abbreviation & " (" & lobjSale.InitialPrice.ToString("c") & ")")

                        If Not mdicRecorded.ContainsKey(lobjSale.LogKey(mstrDatabaseId)) Then
                            .SetData(lintRow, meCols.iLink, utlMsg.GetString(-1937883257, "", "", ""))
                        ElseIf chkShowAll.Checked Then
                            'Get transaction TorvaVex Analyst Id
                            lstrTransId = mdicRecorded(lobjSale.LogKey(mstrDatabaseId)).TransactionID
                            Dim lobjTrans As clsGXTransactions = mgrGXTransactions.GetByKey(lstrTransId)
                            ' Use audit number instead of ID
                            .SetData(lintRow, meCols.iLink, "#" & lobjTrans.AuditNumber)
                            .SetData(lintRow, meCols.iTransactionId, lstrTransId)

                            'Highlight row as previously imported
                            HighlightRow(lintRow, True)
                        Else
                            .agxRemoveRow(lintRow)
                        End If
                    End If
                Next
            End If

            If chkAdjustments.Checked Then
                'Add Adjustments
                For Each lobjAdjustment In mlstAdjustments
                    ' Adjustments are filtered by transaction date and amount, using the same
                    ' inclusive end-day rule.
                    If ((lobjAdjustment.TransactionDate >= ldtStartDate) And (lobjAdjustment.TransactionDate < ldtEndDate.Date.AddDays(1))) And (Math.Abs(utlCmn.Round(lobjAdjustment.Amount, 3)) > 0) Then
                        lintRow = .agxAddRow()
                        .SetData(lintRow, meCols.iNo, lobjAdjustment.RowID)
                        .SetData(lintRow, meCols.iTableId, "A")
                        .SetData(lintRow, meCols.iDateSort, Format(lobjAdjustment.TransactionDate, "yyyyMMdd"))
                        .SetData(lintRow, meCols.iDate, lobjAdjustment.TransactionDate)
                        .SetData(lintRow, meCols.iRecordType, utlMsg.GetString(611292350, "", "", ""))
                        .SetData(lintRow, meCols.iCrop, mdicCrops(lobjAdjustment.CropID).ListLabel)
                        .SetData(lintRow, meCols.iAmount, lobjAdjustment.Amount & " " & mdicUnits(lobjAdjustment.AmountUnitID).Abbreviation)

                        If Not mdicRecorded.ContainsKey(lobjAdjustment.LogKey(mstrDatabaseId)) Then
                            .SetData(lintRow, meCols.iLink, utlMsg.GetString(-1937883257, "", "", ""))
                        ElseIf chkShowAll.Checked Then
                            'Get transaction TorvaVex Analyst Id
                            lstrTransId = mdicRecorded(lobjAdjustment.LogKey(mstrDatabaseId)).TransactionID
                            Dim lobjTrans As clsGXTransactions = mgrGXTransactions.GetByKey(lstrTransId)
                            ' Use audit number instead of ID
                            .SetData(lintRow, meCols.iLink, "#" & lobjTrans.AuditNumber)
                            .SetData(lintRow, meCols.iTransactionId, lstrTransId)

                            'Highlight row as previously imported
                            HighlightRow(lintRow, True)
                        Else
                            .agxRemoveRow(lintRow)
                        End If
                    End If
                Next
            End If

            'Sort the grid, if necessary
            If mintLastSort <> -1 Then
                .Sort(mintLastSortDirection, mintLastSort)
            End If

            'Select first row
            If .agxRowCount > 0 Then
                ' Selects the first data row; row 0 is the fixed header row.
                .Select(1, meCols.iNo)
            End If
            .EndUpdate()

        End With

    End Sub

    ''' <summary>
    ''' Acts only on clicks in the link column of a data row. A row with no stored transaction id
    ''' has not been imported, so the import is launched for it. Otherwise the stored transaction is
    ''' opened for editing. CStr of an empty cell gives an empty string, so new rows take the first
    ''' branch.
    ''' </summary>
    Private Sub agxflxMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles agxFlxMain.Click

        Dim lstrTransactionId As String

        'initialize the grid
        With agxFlxMain

            'validate the mouse location
            If (.MouseRow < 1) Or (.MouseRow > .Rows.Count - 1) Then
                Exit Sub
            End If

            'are we link column and on a valid row?
            If (.MouseCol = meCols.iLink) And (.MouseRow > 0) Then

                'Launch the transaction
                If CStr(.GetData(.MouseRow, meCols.iTransactionId)) = String.Empty Then
                    LaunchTransaction(.MouseRow, .MouseCol)
                Else
                    'clear errors
                    glbError.ClearError()

                    lstrTransactionId = CStr(.GetData(.MouseRow, meCols.iTransactionId))

                    ' Route to edit
                    If Not mgrGXTransactions.EditTransaction(lstrTransactionId) Then
                        glbError.ShowError()
                    End If

                End If

            End If

        End With

    End Sub

    ''' <summary>
    ''' Shows the hand cursor over link cells to signal that they can be clicked. Any hit-test error
    ''' is swallowed, because a cursor change is not worth interrupting the user for.
    ''' </summary>
    Private Sub agxflxMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles agxFlxMain.MouseMove
        Try
            Dim ht As HitTestInfo = agxFlxMain.HitTest(e.X, e.Y)
            If (ht.Type = HitTestTypeEnum.Cell) Then
                Select Case ht.Column
                    Case meCols.iLink
                        'case links
                        Cursor.Current = Cursors.Hand
                    Case Else
                        Cursor.Current = Cursors.Default
                End Select

            End If

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Marks a row by writing "1" or "2" to the Selected column and applying the matching style
    ''' across every column. The styles must have been created by FormatHarvestGrid.
    ''' </summary>
    Private Sub HighlightRow(ByVal iRow As Integer, ByVal bSelected As Boolean)

        Dim lrng As CellRange

        With agxFlxMain
            ' get a range of cells on the passed row
            lrng = .GetCellRange(iRow, 0, iRow, .Cols.Count - 1)
            If bSelected = True Then
                .SetData(iRow, meCols.iSelected, "1") ' for now just tracks selection on screen        
                lrng.Style = .Styles("SELECTED")
            Else
                .SetData(iRow, meCols.iSelected, "2")
                lrng.Style = .Styles("UNSELECTED")
            End If
        End With

    End Sub

    ''' <summary>
    ''' Keeps the user's chosen sort so that FillGrid can restore it after a refill.
    ''' </summary>
    Private Sub agxflxMain_AfterSort(ByVal sender As Object, ByVal e As SortColEventArgs) Handles agxFlxMain.AfterSort
        'save the last sort for when refreshing
        mintLastSort = e.Col
        mintLastSortDirection = e.Order
    End Sub

#End Region

#Region "Import"

    ''' <summary>
    ''' Reads the hidden row id and table letter written by FillGrid and hands the row to the
    ''' launcher for that type. A row with any other letter does nothing.
    ''' </summary>
    Private Sub LaunchTransaction(ByVal iRow As Integer, ByVal iCol As Integer)

        Dim lstrTransactionType As String
        Dim lstrTableRowId As String

        With agxFlxMain
            'get ids
            lstrTableRowId = CStr(.GetData(iRow, meCols.iNo))
            lstrTransactionType = CStr(.GetData(iRow, meCols.iTableId))
            Select Case lstrTransactionType
                Case "H"
                    LaunchHarvestAdjustment(iRow, lstrTableRowId)
                Case "S"
                    LaunchSaleTransaction(iRow, lstrTableRowId)
                Case "A"
                    LaunchAdjustment(iRow, lstrTableRowId)
                Case Else
                    ' should not happen
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Imports a harvest as an adjustment. It finds the account to use, asks for the amount through
    ''' GetAmount, prefills frmFMProAdjustment with the date, the amount rounded to three places and
    ''' a description, and on OK calls Save with type H. Returns False when the user cancels any
    ''' step.
    ''' </summary>
    Private Function LaunchHarvestAdjustment(ByVal iRow As Integer, ByVal sRowId As String) As Boolean

        'ask user for amount
        Dim lfrm As New frmFMProAdjustment

        'get the harvest record
        Dim lobjHarvest As clsFMProHarvests = Nothing
        ' Exiting the loop early leaves lobjHarvest on the record whose row id matches the grid
        ' row.
        For Each lobjHarvest In mlstHarvests
            If lobjHarvest.RowID = sRowId Then
                Exit For
            End If
        Next

        Dim lobjCrop As clsFMProCrops = Nothing
        Dim lobjUnit As clsFMProUnits = Nothing
        Dim ldblAmount As Decimal
        Dim strAcctId As String = String.Empty

        'initialize values
        Dim lstrDescription As String = utlMsg.GetString(-735447970, "", "", "") & ": " & mdicCrops(lobjHarvest.CropID).ListLabel
        ' The account lookup tries the key for the harvest first, e.g. database "d1" and crop "7"
        ' give "d1,7,H". It then tries the adjustment key, and finally the inventory account of
        ' the sale setting's account. The user is asked to choose only if all three fail.
        Dim lstrKey As String = mstrDatabaseId & "," & lobjHarvest.CropID & ",H"

        'get account 
        If mdicCropAccounts.ContainsKey(lstrKey) Then
            strAcctId = mdicCropAccounts(lstrKey).AccountID
        End If

        If strAcctId = String.Empty Then
            lstrKey = mstrDatabaseId & "," & lobjHarvest.CropID & ",A"
            If mdicCropAccounts.ContainsKey(lstrKey) Then
                strAcctId = mdicCropAccounts(lstrKey).AccountID
            End If
        End If

        If strAcctId = String.Empty Then
            lstrKey = mstrDatabaseId & "," & lobjHarvest.CropID & ",S"
            If mdicCropAccounts.ContainsKey(lstrKey) Then
                Dim lobjAcc As clsGXAccounts = mgrGXAccounts.GetAccount(mdicCropAccounts(lstrKey).AccountID)
                If lobjAcc IsNot Nothing Then
                    strAcctId = lobjAcc.InventoryAccountID
                End If
            End If
        End If

        If strAcctId = String.Empty Then
            Dim frmAcct As New frmGXAccountSelect()
            ' The account picker is opened with "V" and user-postable accounts; cancelling it
            ' abandons the import.
            If frmAcct.ShowDialog("V", mgrGXStatic.genmPostable.UserPostable) = System.Windows.Forms.DialogResult.OK Then
                strAcctId = frmAcct.Account.AccountID
            Else
                Return False
            End If
        End If

        lobjUnit = mdicUnits.Item(lobjHarvest.AmountUnitID)
        lobjCrop = mdicCrops.Item(lobjHarvest.CropID)

        ldblAmount = lobjHarvest.Amount

        'Get the amount in GX units
        If Not GetAmount(lobjCrop, strAcctId, ldblAmount, lobjUnit) Then
            Return False
        End If

        If Not lfrm.InitializeForm(strAcctId, lobjHarvest.DateStarted, utlCmn.Round(ldblAmount, 3), lstrDescription, "H") Then
            Return False
        End If

        'Go do the adjustment!
        If lfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The account saved is the one returned by the adjustment form, which may differ from
            ' the account proposed, so the next harvest of this crop proposes it.
            Save(iRow, sRowId, "H", lobjHarvest.CropID, lfrm.AccountID, lfrm.Transaction.TransactionID)
        End If

    End Function

    ''' <summary>
    ''' Imports a sale. frmFMProSaleMap chooses the sale account settings, GetAmount confirms the
    ''' net amount, and mgrGXFMPROImport.CreateSale builds a transaction pack. That pack opens in
    ''' the point-of-sale form when the setting's type is "PS", otherwise in the general transaction
    ''' editor. On OK the returned transaction id is passed to Save with type S.
    ''' </summary>
    Private Function LaunchSaleTransaction(ByVal iRow As Integer, ByVal sRowId As String) As Boolean

        'ask user for amount
        Dim lfrm As New frmFMProSaleMap

        'get the sale record
        Dim lobjSale As clsFMProSales = Nothing
        For Each lobjSale In mlstSales
            If lobjSale.RowID = sRowId Then
                Exit For
            End If
        Next

        Dim lobjCrop As clsFMProCrops
        Dim lobjUnit As clsFMProUnits
        Dim ldblAmount As Decimal
        Dim lobjSaleAccountSetting As clsGXFMPROImportSaleSettings = Nothing

        'initialize the account map form with the sale info
        lobjCrop = mdicCrops(lobjSale.CropID)
        ' The map form receives the database id and preferences, along with the sale and crop.
        lfrm.InitializeForm(mstrDatabaseId, lobjSale, lobjCrop, mobjPrefences)

        'show the account map form
        If lfrm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Return False
        End If

        ' The sale setting from the map form supplies both the account for GetAmount and the
        ' transaction type that picks the editor.
        lobjSaleAccountSetting = lfrm.FieldManagerSale
        lobjUnit = mdicUnits.Item(lobjSale.AmountUnitID)
        lobjCrop = mdicCrops.Item(lobjSale.CropID)

        ldblAmount = lobjSale.NetAmount

        'Get the amount in GX units
        If Not GetAmount(lobjCrop, lobjSaleAccountSetting.AccountID, ldblAmount, lobjUnit) Then
            Return False
        End If

        'Create our transactions
        Dim lobjTransPack As mgrGXTransactionPack = mgrGXFMPROImport.CreateSale(lobjSale, ldblAmount, lobjCrop, lobjSaleAccountSetting, mobjPrefences)

        'Go populate our sale!
        If lobjSaleAccountSetting.TransactionType = "PS" Then
            Dim lfrmSale As New frmTransactionPointOfSale
            lfrmSale.AEDialog = True
            lfrmSale.InitializeFormFMProSale(lobjTransPack)

            If lfrmSale.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Return Save(iRow, sRowId, "S", lobjSale.CropID, lobjSaleAccountSetting.AccountID, lfrmSale.TransactionId)
            End If
        Else
            Dim lfrmSale As New frmTransactionEdit
            lfrmSale.AEDialog = True
            lfrmSale.InitializeFormFMProSale(lobjTransPack)

            If lfrmSale.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Return Save(iRow, sRowId, "S", lobjSale.CropID, lobjSaleAccountSetting.AccountID, lfrmSale.TransactionId)
            End If
        End If

    End Function

    ''' <summary>
    ''' Imports an adjustment in the same way as a harvest, with two differences: the account search
    ''' starts from the adjustment key, and the adjustment form is opened with type "O". On OK it
    ''' calls Save with type A.
    ''' </summary>
    Private Function LaunchAdjustment(ByVal iRow As Integer, ByVal sRowId As String) As Boolean

        'ask user for amount
        Dim lfrm As New frmFMProAdjustment

        'get the adjustment record
        Dim lobjAdjustment As clsFMProAdjustments = Nothing

        For Each lobjAdjustment In mlstAdjustments
            If lobjAdjustment.RowID = sRowId Then
                Exit For
            End If
        Next

        Dim lobjCrop As clsFMProCrops = Nothing
        Dim lobjUnit As clsFMProUnits = Nothing
        Dim ldblAmount As Decimal
        Dim strAcctId As String = String.Empty

        ' Initialize values
        Dim lstrDescription As String = utlMsg.GetString(611292350, "", "", "") & ": " & mdicCrops(lobjAdjustment.CropID).ListLabel
        Dim lstrKey As String

        ' Get account from saved settings
        lstrKey = mstrDatabaseId & "," & lobjAdjustment.CropID & ",A"
        If mdicCropAccounts.ContainsKey(lstrKey) Then
            strAcctId = mdicCropAccounts(lstrKey).AccountID
        End If

        ' Try harvest account setting
        If strAcctId = String.Empty Then
            lstrKey = mstrDatabaseId & "," & lobjAdjustment.CropID & ",H"
            If mdicCropAccounts.ContainsKey(lstrKey) Then
                strAcctId = mdicCropAccounts(lstrKey).AccountID
            End If
        End If

        ' Try Inventory account setting
        If strAcctId = String.Empty Then
            lstrKey = mstrDatabaseId & "," & lobjAdjustment.CropID & ",S"
            If mdicCropAccounts.ContainsKey(lstrKey) Then
                Dim lobjAcc As clsGXAccounts = mgrGXAccounts.GetAccount(mdicCropAccounts(lstrKey).AccountID)
                If lobjAcc IsNot Nothing Then
                    strAcctId = lobjAcc.InventoryAccountID
                End If
            End If
        End If

        ' Still no account selected, let the user pick one
        If strAcctId = String.Empty Then
            Dim frmAcct As New frmGXAccountSelect()
            If frmAcct.ShowDialog("V", mgrGXStatic.genmPostable.UserPostable) = System.Windows.Forms.DialogResult.OK Then
                strAcctId = frmAcct.Account.AccountID
            Else
                Return False
            End If
        End If

        lobjUnit = mdicUnits.Item(lobjAdjustment.AmountUnitID)
        lobjCrop = mdicCrops.Item(lobjAdjustment.CropID)

        ldblAmount = lobjAdjustment.Amount

        ' Get the amount in GX units
        If Not GetAmount(lobjCrop, strAcctId, ldblAmount, lobjUnit) Then
            Return False
        End If

        If Not lfrm.InitializeForm(strAcctId, lobjAdjustment.TransactionDate, utlCmn.Round(ldblAmount, 3), lstrDescription, "O") Then
            Return False
        End If

        'Go do the adjustment!
        If lfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Save(iRow, sRowId, "A", lobjAdjustment.CropID, lfrm.AccountID, lfrm.Transaction.TransactionID)
        End If

    End Function

    ''' <summary>
    ''' Opens the FMPro file again, because GetData closed it, and lets the user confirm or change
    ''' the amount for the crop, unit and account. dAmount is ByRef and is replaced only when the
    ''' user presses OK. Returns False if the connection can't be opened, the form can't be set up,
    ''' the dialog is cancelled or any exception occurs. The connection is closed in every case once
    ''' it has been opened.
    ''' </summary>
    Private Function GetAmount(ByVal objCrop As clsFMProCrops, ByVal sAcctId As String, ByRef dAmount As Decimal, ByVal objUnit As clsFMProUnits) As Boolean

        Dim lfrm As New frmFMProAmount

        'Get the amount
        If mgrFMPro.OpenConnection(filImport.Text, False) Then

            Try
                'initialize the form with the amount
                If Not lfrm.InitializeForm(objCrop, dAmount, objUnit, sAcctId) Then
                    Return False
                End If

                'let the user get the amount
                If lfrm.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    Return False
                Else
                    dAmount = lfrm.Amount
                End If
            Catch
                Return False
            Finally
                mgrFMPro.CloseConnection()
            End Try

            Return True
        End If

    End Function

    ''' <summary>
    ''' Records a finished import: the FMPro row and its transaction, plus the crop's account for
    ''' this record type. Only when the import record is inserted does it update the row's link to
    ''' the audit number, store the transaction id, save the account setting and highlight the row.
    ''' Both dictionaries are then reloaded, so later fills and lookups see the new import. Returns
    ''' False if the insert reports no rows.
    ''' </summary>
    Private Function Save(ByVal iRow As Integer, ByVal sRowId As String, ByVal sRecordType As String, ByVal sCropId As String, ByVal sAcctID As String, ByVal sTransId As String) As Boolean

        Dim lobjRecord As New clsGXFMPROImportRecords
        Dim lobjSetting As New clsGXFMPROImportAccountSettings

        lobjRecord.FMPRODatabaseID = mstrDatabaseId
        lobjRecord.FMPRORecordType = sRecordType
        lobjRecord.TransactionID = sTransId
        lobjRecord.FMPRORowID = sRowId

        lobjSetting.AccountID = sAcctID
        ' Stored under the same H, S or A letter that the launchers build into their lookup keys.
        lobjSetting.AnalystRecordType = sRecordType
        lobjSetting.FMPROCropID = sCropId
        lobjSetting.FMPRODatabaseID = mstrDatabaseId

        ' Write to db to keep settings between sessions
        If prvGXFMPROImportRecords.Insert(lobjRecord) > 0 Then
            agxFlxMain.SetData(iRow, meCols.iLink, "#" & mgrGXTransactions.GetByKey(lobjRecord.TransactionID).AuditNumber)
            agxFlxMain.SetData(iRow, meCols.iTransactionId, lobjRecord.TransactionID)
            mgrGXFMPROImport.InsertAccountSettings(lobjSetting)
            HighlightRow(iRow, True)

            ' Refresh the dictionaries so they won't come up in this session again as well
            mdicRecorded = mgrGXFMPROImport.GetRecordsDictionaryByDatabaseId(mstrDatabaseId)
            mdicCropAccounts = mgrGXFMPROImport.GetAccountSettingsDictionaryByDatabaseId(mstrDatabaseId)
            Return True
        Else
            Return False
        End If

    End Function

    ''' ----------------------------------------------------------------------------
    ''' \brief  Updates enabled controls
    ''' ----------------------------------------------------------------------------
    Private Function Enable() As Boolean

        'Show/Hide/Disable buttons
        If mblnDataFound And (chkAdjustments.Checked Or chkHarvests.Checked Or chkSales.Checked) Then
            If tabMain.SelectedTab Is tabCriteria Then
                btnPrevious.Enabled = False
                btnNext.Enabled = True
            Else
                btnPrevious.Enabled = True
                btnNext.Enabled = False
            End If
        ElseIf tabMain.SelectedTab Is tabCriteria Then
            btnPrevious.Enabled = False
            btnNext.Enabled = False
        End If

    End Function

#End Region

#Region "GUI Strings"

    ''' ----------------------------------------------------------------------------
    ''' \brief  Set GUI Displayed Strings
    ''' ----------------------------------------------------------------------------
    Private Sub SetGuiStrings()

        'Set screen title
        Me.Text = utlMsg.GetString(1177157445, "", "", "")

        'Tabs
        btnPrevious.Text = utlMsg.GetString(-56477192, "", "", "")
        btnNext.Text = utlMsg.GetString(719996296, "", "", "")

        ' Tab 1
        tabCriteria.Text = utlMsg.GetString(1403881357, "", "", "")
        lblStep3.Text = utlMsg.GetString(-919170370, "", "", "")
        lblStep2.Text = utlMsg.GetString(-919170369, "", "", "")
        lblStep1.Text = utlMsg.GetString(-919170368, "", "", "")
        lblFMProFile.Text = utlMsg.GetString(14347139, "", "", "")
        lblEndDate.Text = utlMsg.GetString(105815932, "", "", "")
        lblStartDate.Text = utlMsg.GetString(-1223944765, "", "", "")
        lblTransactionType.Text = utlMsg.GetString(399163987, "", "", "")
        lblDateFilter.Text = utlMsg.GetString(659401295, "", "", "")
        chkHarvests.Text = utlMsg.GetString(-733666339, "", "", "")
        chkAdjustments.Text = utlMsg.GetString(898770245, "", "", "")
        chkSales.Text = utlMsg.GetString(-633080775, "", "", "")
        chkShowAll.Text = utlMsg.GetString(990587003, "", "", "")

        ' Tab 2
        btnClose.Text = utlMsg.GetString(-603554873, "", "", "")

    End Sub

#End Region

End Class
