' Runs a two-step wizard that imports email contacts from a CSV file chosen on the first tab, then
' creates contacts for the rows the user keeps ticked on the second tab. Moving forward calls
' GetData, which rereads the file only when the first tab has changed. It splits the parsed list
' into new contacts, which start ticked and have customer, supplier and personal checkboxes, and
' existing duplicates, which start unticked and read-only, and then reapplies the last sort.
' mintStep and mintStepMax decide which tab is shown and which of Back, Next and Finish are
' enabled, and mintStepMax reaches the second step only once a file is picked. Finish writes the
' ticked rows' flags back onto the matching objects in mlstContacts, inserts each one, and reports
' the counts and any per-contact failures.
Imports C1.Win.C1FlexGrid
Imports System.Text
Imports GARDENIA

Friend Class frmEmailContactsWizard

    ' Form: Import email address to create contact with email address group for messaging

#Region "Declarations"


    ''' <summary>
    ''' Column positions shared by both grids, in the order FormatGrid adds them: hidden contact ID,
    ''' selection tick, list name, then the three contact-type checkboxes that only the contacts
    ''' grid has.
    ''' </summary>
    Enum meCols
        iNo
        iSelected
        iName
        iCustomer
        iSupplier
        iPersonal
    End Enum

    Private Enum menmCardCols
        intName
        intAddress
    End Enum

    Private Enum menmFileType
        intContacts
    End Enum

    Private Enum menmImg
        intChecked
        intCurrent
        intEmpty
    End Enum

    ''' <summary>
    ''' Wizard steps as 0 and 1. EnableButtons relies on intItems being 0 to disable Back on the
    ''' first tab, and it compares the current step with mintStepMax to enable Next.
    ''' </summary>
    Private Enum menmStep
        intItems
        intContacts
    End Enum

    ''' <summary>
    ''' Watches controls on the select tab, so GetData can tell whether the file choice changed
    ''' since the grids were last filled.
    ''' </summary>
    Private mobjDirtyHelper As New DirtyHelper
    Private mblnControlsSet As Boolean
    Private mblnLoading As Boolean = True
    Private mintStep As menmStep
    Private mintStepMax As menmStep
    Private mintSteps As Integer = 1

    ' collection of contact to import
    Private mlstContacts As List(Of clsGXContacts)
    Private marlPayTypes As ArrayList

    Private mstrLastFolder As String
    ''' <summary>
    ''' Last column sorted in the contacts grid, recorded by AfterSort and reapplied after every
    ''' refill. It starts at 0, so the first fill sorts by the hidden contact ID in ascending order.
    ''' </summary>
    Private mintCustomerLastSort As Integer
    Private mintCustomerLastSortDirection As SortFlags = SortFlags.Ascending
    ''' <summary>
    ''' Direction of the next Select All click. FillContactGrid resets it to False because every new
    ''' contact starts ticked, so the first click deselects everything.
    ''' </summary>
    Private mblnCustomerNextClickIsSelectAll As Boolean = False

    Private cfntLargeBold As New Font("Arial", 10, FontStyle.Bold)
    Private cfntSmallBold As New Font("Arial", 9, FontStyle.Bold)
    Private cfntLargeRegular As New Font("Arial", 10, FontStyle.Regular)
    Private cfntMediumRegular As New Font("Arial", 9, FontStyle.Regular)

#End Region

    ''' <summary>
    ''' SetControls runs before SetMaxStep and EnableButtons because those read the file picker that
    ''' SetControls configures. The step stays on the first tab, so Back and Finish start disabled.
    ''' </summary>
    Private Sub frm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Set up form
        AESetupBase(Me)

        SetGuiStrings()
        SetGuiStrings2()

        ' Set control selectors
        SetControls()

        ' format grids
        FormatGrids()

        ' Set Dirty Handlers on controls
        InitDirty()

        ' set first panel
        SetPanel()
        SetMaxStep()
        EnableButtons()

        ' re-size the form
        AESetupResize()

        ' no longer loading
        mblnLoading = False

    End Sub

    Private Sub UpdateModeStrings()
        SetGuiStrings2()
    End Sub

    ''' <summary>
    ''' Both grids take the same caption list. The duplicates grid gets no type checkboxes, no
    ''' editing and no choice column, so it mainly shows names.
    ''' </summary>
    Private Sub FormatGrids()

        ' Contacts
        FormatGrid(
            flxContacts,
            utlMsg.GetString(-1158906618, "", "", ""),
            True,
            True,
            True
        )
        FormatGrid(
            flxDuplicates,
            utlMsg.GetString(-1158906618, "", "", ""),
            False,
            False,
            False
        )
    End Sub

    ''' <summary>
    ''' Builds the grid columns from a comma-separated caption list, which must hold at least six
    ''' entries when type checkboxes are wanted and three otherwise. Widths keep the total near 572:
    ''' with checkboxes it is 18 + 350 + 3 × 68 = 572, and without them 18 + 555 = 573. When
    ''' needChoice is False, the name column gains the 18 given to the selection column.
    ''' </summary>
    Private Sub FormatGrid(
        ByRef ctl As agxFlexGrid,
        strCaptionString As String,
        needsTypesCheckboxes As Boolean,
        IsEditable As Boolean,
        Optional needChoice As Boolean = True
    )

        Dim alstrCaptions As String() = Split(strCaptionString, ",")

        With ctl

            ' initialise grid
            .agxInitializeGrid()

            .ExtendLastCol = False
            .SelectionMode = SelectionModeEnum.Cell

            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, alstrCaptions(0), 0, False)

            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, alstrCaptions(1), 18, needChoice)

            If needsTypesCheckboxes Then
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, alstrCaptions(2), If(needChoice, 350, 368), True)
                .agxAddCol(If(IsEditable, agxFlexGrid.meStyle.iCheckBox, agxFlexGrid.meStyle.iCheckBoxReadOnly), alstrCaptions(3), 68, True)
                .agxAddCol(If(IsEditable, agxFlexGrid.meStyle.iCheckBox, agxFlexGrid.meStyle.iCheckBoxReadOnly), alstrCaptions(4), 68, True)
                .agxAddCol(If(IsEditable, agxFlexGrid.meStyle.iCheckBox, agxFlexGrid.meStyle.iCheckBoxReadOnly), alstrCaptions(5), 68, True)
            Else
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, alstrCaptions(2), If(needChoice, 555, 573), True)
            End If

            ' set up sorting
            .agxAllowSorting = AllowSortingEnum.SingleColumn
            .ShowSortPosition = ShowSortPositionEnum.Trailing

        End With

        ' Row styles applied by HighlightRow. Without a choice column the SELECTED style stays
        ' white, so duplicate rows look the same whether ticked or not.
        Dim csStyleSelected As CellStyle = ctl.Styles.Add("SELECTED")
        If needChoice Then
            csStyleSelected.BackColor = Color.LightBlue
        Else
            csStyleSelected.BackColor = Color.White
        End If

        Dim csStyleUnselected As CellStyle = ctl.Styles.Add("UNSELECTED")
        csStyleUnselected.BackColor = Color.White

    End Sub

#Region "Grids"

    ''' <summary>
    ''' Rebuilds both grids from mlstContacts. Each contact that mgrGXContacts reports as a
    ''' duplicate goes unticked into the duplicates grid with only its ID and name, and every other
    ''' contact goes ticked into the contacts grid with its three type flags. Each row counter
    ''' starts at agxFirstRow and advances only for its own grid, so each grid's rows stay
    ''' contiguous.
    ''' </summary>
    Private Sub FillContactGrid()
        Dim intContact As Integer
        Dim intDuplicate As Integer

        ' Painting is deferred on both grids until the rows are filled and sorted.
        flxContacts.BeginUpdate()
        flxDuplicates.BeginUpdate()

        flxContacts.agxClearRows()
        flxDuplicates.agxClearRows()

        intContact = flxContacts.agxFirstRow
        intDuplicate = flxDuplicates.agxFirstRow

        For Each objContact As clsGXContacts In mlstContacts
            If mgrGXContacts.IsDuplicate(objContact) Then
                flxDuplicates.agxAddRow()
                flxDuplicates(intDuplicate, 0) = objContact.ContactID
                HighlightRow(flxDuplicates, intDuplicate, False)
                flxDuplicates(intDuplicate, 2) = objContact.ListName
                intDuplicate += 1
            Else
                flxContacts.agxAddRow()
                flxContacts(intContact, 0) = objContact.ContactID
                HighlightRow(flxContacts, intContact, True)
                flxContacts(intContact, 2) = objContact.ListName
                flxContacts(intContact, 3) = objContact.IsActiveCustomer
                flxContacts(intContact, 4) = objContact.IsActiveSupplier
                flxContacts(intContact, 5) = objContact.IsActivePersonal
                intContact += 1
            End If
        Next

        ' restore sort
        mblnCustomerNextClickIsSelectAll = False
        ' Both grids are sorted by the contacts grid's last sort, because only flxContacts records
        ' AfterSort. The duplicates grid is sorted only when it has that column.
        If mintCustomerLastSort <> -1 Then
            flxContacts.Sort(mintCustomerLastSortDirection, mintCustomerLastSort)
            If mintCustomerLastSort < flxDuplicates.Cols.Count Then
                flxDuplicates.Sort(mintCustomerLastSortDirection, mintCustomerLastSort)
            End If
        End If

        flxContacts.EndUpdate()
        flxDuplicates.EndUpdate()

        UpdateSelectedQueued(flxContacts)

    End Sub

    ''' <summary>
    ''' Keeps the tick in the selection column and the whole-row style in step. It calls SetMaxStep,
    ''' which also reruns EnableButtons, after every row change, so a refill or a Select All
    ''' refreshes the buttons once per row.
    ''' </summary>
    Private Sub HighlightRow(ByRef ctl As agxFlexGrid, iRow As Integer, bSelected As Boolean)

        Dim cell As C1.Win.C1FlexGrid.CellRange = ctl.GetCellRange(iRow, 0, iRow, ctl.agxColCount - 1)

        With ctl

            If bSelected Then
                .SetCellCheck(iRow, 1, CheckEnum.Checked)
                cell.Style = ctl.Styles.Item("SELECTED")
            Else
                .SetCellCheck(iRow, 1, CheckEnum.Unchecked)
                cell.Style = ctl.Styles.Item("UNSELECTED")
            End If

        End With

        SetMaxStep()

    End Sub

    ''' <summary>
    ''' Clicks on the ID, selection or name columns toggle the row and are cancelled, so the grid
    ''' does not run its own mouse handling. Clicks on the type checkboxes fall through to normal
    ''' editing, and header rows are ignored. Only the contacts grid is wired, so duplicate rows
    ''' cannot be toggled.
    ''' </summary>
    Private Sub cflx_BeforeMouseDown(sender As Object, e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles flxContacts.BeforeMouseDown


        Dim ctl As agxFlexGrid = CType(sender, agxFlexGrid)
        If ctl.MouseRow >= ctl.Rows.Fixed Then
            If ctl.MouseCol <= 2 Then
                SetRowSelection(ctl, ctl.MouseRow, "")
                e.Cancel = True
                UpdateSelectedQueued(ctl)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Counts ticked rows by scanning from row 1, which assumes one fixed header row. For example,
    ''' 3 ticked rows out of 5 returns 3.
    ''' </summary>
    Private Function UpdateSelectedQueued(ctl As C1FlexGrid, Optional ByVal blnUpdateScreen As Boolean = True) As Integer
        ' calculate how many items are selected
        ' provides an item count for "select all" buttons

        Dim i As Integer
        Dim intTypes As Integer

        For i = 1 To ctl.Rows.Count - 1
            If ctl.GetCellCheck(i, meCols.iSelected) = CheckEnum.Checked Then
                intTypes += 1
            End If
        Next

        Return intTypes

    End Function

    ''' <summary>
    ''' Stores the column and order of every sort on the contacts grid, so FillContactGrid can
    ''' reapply them after the rows are rebuilt.
    ''' </summary>
    Private Sub cflxCustomerGrid_AfterSort(sender As Object, e As C1.Win.C1FlexGrid.SortColEventArgs) Handles flxContacts.AfterSort
        mintCustomerLastSort = e.Col
        mintCustomerLastSortDirection = e.Order
    End Sub

    ''' <summary>
    ''' Forces every row to the same state and then flips the flag, so clicks alternate. After a
    ''' fill all rows are ticked and the flag is False, so the first click clears them all and the
    ''' second click ticks them all again.
    ''' </summary>
    Private Sub btnCustomerGridSelectAll_Click(sender As Object, e As EventArgs) Handles btnCustomerGridSelectAll.Click
        Dim i As Integer
        For i = 1 To flxContacts.Rows.Count - 1
            If mblnCustomerNextClickIsSelectAll Then
                SetRowSelection(flxContacts, i, "SELECT")
            Else
                SetRowSelection(flxContacts, i, "DESELECT")
            End If
        Next

        mblnCustomerNextClickIsSelectAll = Not mblnCustomerNextClickIsSelectAll
        UpdateSelectedQueued(flxContacts)
    End Sub

    ''' <summary>
    ''' An empty sValue toggles the row from its current tick. Any value other than SELECT or empty
    ''' deselects the row.
    ''' </summary>
    Private Sub SetRowSelection(ctl As agxFlexGrid, iRow As Integer, Optional sValue As String = "")
        ' highlight the row if OR selected (if sValue = select)
        '                     OR unselected & checkbox off
        ' un-highlight the row if OR unselected (if sValue = deselect)
        '                       OR selected & checkbox on
        With ctl
            If sValue = "SELECT" Or (sValue = vbNullString And .GetCellCheck(iRow, meCols.iSelected) = CheckEnum.Unchecked) Then
                ' highlight the row
                HighlightRow(ctl, iRow, True)
            Else
                ' deselect the row
                HighlightRow(ctl, iRow, False)
            End If

            ' Only a click-driven toggle moves the cursor and focus to the row. Bulk changes from
            ' Select All leave them where they are.
            If sValue = vbNullString Then
                .Select(iRow, 0)
                ctl.Focus()
            End If

        End With
    End Sub

#End Region

#Region "Details"

    ''' <summary>
    ''' Applies fonts and fixed title positions, then configures the file picker with its folder and
    ''' title strings. SetMaxStep depends on this picker's value.
    ''' </summary>
    Private Sub SetControls()

        lblContactsTitle.Font = cfntLargeRegular
        lblItemsTitle.Font = cfntLargeRegular
        linBottom.BackColor = Color.Gainsboro
        lblAgExpert.Font = cfntMediumRegular
        lblItemsTitle.Location = New Point(8, 8)
        lblContactsTitle.Location = New Point(8, 8)

        lblCustomers.Font = cfntMediumRegular

        Dim strTitle As String = utlMsg.GetString(1815879295, "", "", "")
        Dim strFolder As String = utlMsg.GetString(219407863, "", "", "")

        Dim strText As String = utlMsg.GetString(219407863, "", "", "")

        With filImportCustomers
            .AESetup(strFolder, strTitle, "", True)
        End With

        mblnControlsSet = True

    End Sub

    ''' <summary>
    ''' Shows the current step in the window title against a fixed total of two steps.
    ''' </summary>
    Private Sub SetCaptions(intStep As Integer)
        Text = utlMsg.GetString(
            2129261347,
            CStr(intStep),
            CStr(2),
            "")
    End Sub

#End Region

#Region "Set Entries based on actions"

    ''' <summary>
    ''' Only controls on the select tab are watched, so edits in the grids never force a reload.
    ''' </summary>
    Private Sub InitDirty()

        ' Initialise handling for tracking changes
        mobjDirtyHelper.CreateEvents(tbpSelect)

    End Sub

    ''' <summary>
    ''' Returns True to let the wizard advance. When nothing on the select tab changed, the grids
    ''' from the previous load stay as they are, which keeps the user's ticks after Back and then
    ''' Next. Otherwise the chosen file is parsed. A Nothing result marks the picker in error, shows
    ''' the reader's error code and returns False, and because the dirty flag stays set, the next
    ''' attempt rereads the file.
    ''' </summary>
    Private Function GetData() As Boolean

        If Not mobjDirtyHelper.IsDirty Then
            ' no changes - just step through as if saved
        Else

            Dim objContacts As IAEDataExternal(Of clsGXContacts)

            ' Cleared first, so a failed or skipped read cannot leave the previous list for
            ' SaveData.
            mlstContacts = Nothing

            ' get contacts to import
            filImportCustomers.AEInError = False
            If filImportCustomers.AEValue <> String.Empty Then
                objContacts = New mgrEmailCsvContacts
                mlstContacts = objContacts.GetList(filImportCustomers.AEValue)

                If mlstContacts Is Nothing Then
                    filImportCustomers.AEInError = True
                    utlMsg.ShowErrorMessage(objContacts.intError)
                    tabMain.Refresh()
                    Return False
                End If

            End If

            If Not mlstContacts Is Nothing Then
                FillContactGrid()
            End If

            ' Reset only after a successful load, so returning to this step without changing the
            ' file skips the reread.
            mobjDirtyHelper.IsDirty = False
            SetMaxStep()

        End If

        Return True

    End Function

    ''' <summary>
    ''' Advances only from the first step and only when GetData succeeds. On failure it exits before
    ''' SetPanel, leaving the first tab and its error on screen.
    ''' </summary>
    Private Sub NextActionControl()
        Select Case mintStep
            Case menmStep.intItems
                If GetData() Then
                    mintStep = menmStep.intContacts
                Else
                    Exit Sub
                End If

        End Select

        SetPanel()
        EnableButtons()

    End Sub

    ''' <summary>
    ''' Moves from the contacts step back to the first step without clearing the grids, which
    ''' GetData reuses if the file is unchanged.
    ''' </summary>
    Private Sub BackActionControl()

        Select Case mintStep

            Case menmStep.intContacts
                mintStep = menmStep.intItems

        End Select

        SetPanel()
        EnableButtons()

    End Sub

    ''' <summary>
    ''' Maps the step to its tab and title number: 0 gives tbpSelect and step 1 of 2, and 1 gives
    ''' tbpContacts and step 2 of 2.
    ''' </summary>
    Private Sub SetPanel()
        Select Case mintStep
            Case menmStep.intItems
                tabMain.SelectedTab = tbpSelect
                SetCaptions(1)
            Case menmStep.intContacts
                tabMain.SelectedTab = tbpContacts
                SetCaptions(2)
        End Select

    End Sub

    ''' <summary>
    ''' The wizard can reach the contacts step only once a file path is entered. The file itself is
    ''' not read until Next is clicked.
    ''' </summary>
    Private Sub SetMaxStep()
        mintStepMax = menmStep.intItems

        If filImportCustomers.AEValue <> String.Empty Then
            mintStepMax = menmStep.intContacts
        End If

        EnableButtons()

    End Sub

    ''' <summary>
    ''' Back is enabled past the first step, and Next only while the step is below mintStepMax. On
    ''' the contacts step Finish replaces Next. If the contacts grid is empty, an error is shown and
    ''' Finish gets the other caption, and btnFinish_Click then just closes the form.
    ''' </summary>
    Private Sub EnableButtons()

        If mintStep > 0 Then
            btnBack.Enabled = True
        Else
            btnBack.Enabled = False
        End If

        If mintStep < mintStepMax Then
            btnNext.Enabled = True
        Else
            btnNext.Enabled = False
        End If

        ' set finish button
        If mintStep = menmStep.intContacts Then
            btnFinish.Enabled = True
            btnFinish.Visible = True
            btnNext.Visible = False
            If flxContacts.agxRowCount = 0 Then
                ' nothing to import
                utlMsg.ShowErrorMessage(123461905, "", "")
                btnFinish.Text = utlMsg.GetString(-78056245, "", "", "")
            Else
                btnFinish.Text = utlMsg.GetString(534297296, "", "", "")
            End If
        Else
            btnFinish.Enabled = False
            btnFinish.Visible = False
            btnNext.Visible = True
        End If

    End Sub

#End Region

#Region "Buttons"

    Private Sub btnBack_agxClick(
            sender As Object,
            e As System.EventArgs
        ) Handles btnBack.Click
        BackActionControl()
    End Sub

    Private Sub btnNext_agxClick(
            sender As Object,
            e As System.EventArgs
        ) Handles btnNext.Click

        NextActionControl()

    End Sub

    ''' <summary>
    ''' With no new contacts, Finish closes without saving. Otherwise the form closes only when
    ''' SaveData returns True.
    ''' </summary>
    Private Sub btnFinish_Click(
            sender As System.Object,
            e As System.EventArgs
        ) Handles btnFinish.Click

        ' save data
        If flxContacts.agxRowCount = 0 Then
            Close()
            Exit Sub
        End If

        If SaveData() Then
            Close()
        Else
            Exit Sub
        End If

    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Walks contacts grid rows 1 to agxRowCount. For each ticked row it finds the object in
    ''' mlstContacts whose ContactID matches the hidden first column, copies the three type
    ''' checkboxes onto it and inserts it. Rows with no match are skipped and not counted.
    ''' Duplicates are never inserted because they sit in the other grid.
    ''' </summary>
    Private Function SaveData() As Boolean

        ' create contacts for the selected rows

        Dim i As Integer
        Dim intContacts As Integer
        Dim intFailedContacts As Integer

        Dim strMainHeader As StringBuilder = New StringBuilder
        Dim strSubHeader As StringBuilder = New StringBuilder

        ' go through each contact selected, and import
        If Not mlstContacts Is Nothing Then

            For i = 1 To flxContacts.agxRowCount

                If flxContacts.GetCellCheck(i, meCols.iSelected) = CheckEnum.Checked Then

                    ' find the contact for this row
                    Dim intIndex As Integer = mlstContacts.FindIndex(
                        Function(x) x.ContactID = CStr(flxContacts(i, meCols.iNo))
                    )

                    If intIndex <> -1 Then
                        Dim objContact As clsGXContacts = mlstContacts(intIndex)
                        With objContact
                            .IsActiveCustomer = CBool(flxContacts(i, meCols.iCustomer))
                            .IsActiveSupplier = CBool(flxContacts(i, meCols.iSupplier))
                            .IsActivePersonal = CBool(flxContacts(i, meCols.iPersonal))
                            ' The global error is cleared before each insert, so any failure
                            ' message belongs to this contact.
                            glbError.ClearError()
                            If mgrGXContacts.InsertContact(objContact) Then
                                intContacts += 1
                            Else
                                strMainHeader.AppendFormat("{0} : {1}", objContact.ListName, glbError.ErrorMessageToFirstCrlf)
                                strMainHeader.AppendLine()
                                intFailedContacts += 1
                            End If
                        End With

                    End If
                End If

            Next

        End If

        ' Worked example: 5 ticked rows with 4 inserts and 1 failure produce the two-count message
        ' for 4 and 1, followed by one line with the failing name and the first line of its error.
        ' With no ticked rows, no message appears.
        If intContacts + intFailedContacts > 0 Then

            If intFailedContacts = 0 Then
                strSubHeader.AppendLine(utlMsg.GetString(-116486018, intContacts.ToString(), "", ""))
            Else
                strSubHeader.AppendLine(utlMsg.GetString(2049076183, intContacts.ToString(), intFailedContacts.ToString(), ""))
            End If

            If strMainHeader.Length > 0 Then
                strSubHeader.Append(strMainHeader)
            End If

        End If

        If strSubHeader.ToString() <> String.Empty Then
            utlMsg.ShowInformation(strSubHeader.ToString())
        End If

        ' Other listeners are notified only when at least one contact was created.
        If intContacts > 0 Then
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iContactsModified)
        End If

        Return True

    End Function

#End Region

#Region "Utilities"

    Private Sub SetGuiStrings()
        btnBack.Text = utlMsg.GetString(-1375393776, "", "", "")
        btnNext.Text = utlMsg.GetString(-1341635938, "", "", "")
        btnFinish.Text = utlMsg.GetString(534297296, "", "", "")
        lblCustomers.Text = utlMsg.GetString(1345332460, "", "", "")
        btnCustomerGridSelectAll.Text = utlMsg.GetString(775906841, "", "", "")
        lblContactHeader.Text = utlMsg.GetString(-1563569948, "", "", "")
        lblAgExpert.Text = utlMsg.GetString(1256762728, "", "", "")
    End Sub

    Private Sub SetGuiStrings2()

        lblItemsTitle.Text = utlMsg.GetString(-2095560861, "", "", "")
        lblContactsTitle.Text = utlMsg.GetString(890164118, "", "", "")

    End Sub

    ''' <summary>
    ''' Picking or editing a file clears the previous error and recomputes whether Next is allowed.
    ''' </summary>
    Private Sub filImportCustomers_AEModified(sender As Object, e As EventArgs) Handles filImportCustomers.AEModified
        ClearError(filImportCustomers, "")
        SetMaxStep()
    End Sub

    ''' <summary>
    ''' With an empty value, the picker's text is replaced by the caption, which the only call here
    ''' passes as empty.
    ''' </summary>
    Private Sub ClearError(ctl As GARDENIA.AEPickerLabelFile, strCaption As String)
        ctl.AEInError = False
        If ctl.AEValue = String.Empty Then
            ctl.Text = strCaption
        End If
    End Sub

#End Region

End Class
